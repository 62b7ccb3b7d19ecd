''' <summary>
''' Builds the HTML bodies of the introductory help pages, one Friend Sub per topic, by passing the
''' caller's sBodyText ByRef through a fixed sequence of shared help-rendering helpers. Page content
''' follows call order, so moving a call moves its text on the page. The subs share module state:
''' sImagePath roots every screenshot path and sColSpan goes to every bullet list. sImageName and
''' sCaption are scratch values that each sub overwrites just before the image call that reads them.
''' Bullet items sit between CreateBulletListRowHTML and EndBulletListRowHTML, images are usually
''' followed by InsertHelpImageDivider, and gbPrintDoc switches on a few trailing dividers and one
''' heading.
''' </summary>
Module modGuideIntro
    Friend Sub Guide(ByRef sBodyText As String)
        InsertHelpH1("", sBodyText)
        InsertHelpRow("", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "", sBodyText)
        EndBulletListRowHTML(sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<strong></strong>.", sBodyText)
        sImageName = sImagePath + ".png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)
    End Sub

#Region "Registration Guide - Module 001"

    ''' <summary>
    ''' Root folder for every screenshot, built once from gsSystemPath when the module's shared
    ''' fields are initialized. Being ReadOnly, it does not follow later changes to gsSystemPath. It
    ''' ends in a backslash, so callers append a relative name directly: with gsSystemPath set to
    ''' C:\App it is C:\App\Help\Images\, and learning\intro\HelpGuides.png becomes
    ''' C:\App\Help\Images\learning\intro\HelpGuides.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath + "\Help\Images\"
    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot. Every sub assigns it immediately
    ''' before the image-placing call that reads it, so no sub depends on a value left behind by
    ''' another sub. Its value between calls is simply whatever the last sub set.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Scratch holder for an image caption, assigned only in the subs that pass captions through a
    ''' variable. Subs that pass caption literals leave it untouched, so it may still hold an
    ''' earlier sub's caption, which those literal-caption calls never read.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Column span handed as text to every CreateBulletListRowHTML call in the module, so changing
    ''' this one value changes the span of every bullet list these pages emit.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the welcome page: a title heading, three introductory paragraphs, one screenshot
    ''' followed by a divider, and then the Table of Contents heading. That heading is the last
    ''' thing emitted, so whatever the caller adds to sBodyText after this returns appears beneath
    ''' it.
    ''' </summary>
    Friend Sub GuideIntro(ByRef sBodyText As String)
        InsertHelpH1("Cameo Help Guide", sBodyText)
        InsertHelpRow("Welcome to Cameo Apparel Pattern Software, a complete computer-aided apparel design program for pattern making.  The Cameo program is easy to learn and use, yet provides you with all of the tools needed to create accurate patterns quickly.", sBodyText)
        InsertHelpRow("Naturally, the program works somewhat differently than you are used to working with paper, pencil, and scissors.  To get started, choose Help on the Cameo Home screen and click on START HERE! on the Cameo Help Center screen.  The Cameo Help Guide, on-screen help, and project videos will provide everything you need to learn the Cameo program.  Teach yourself following the order of the Cameo Help Guide and the Cameo Learning Checklist found on the Help Center toolbar.", sBodyText)
        ' Row strings carry inline HTML, such as the italic element here, so wording changes must
        ' keep the tags balanced; the markup is part of the text handed to InsertHelpRow.
        InsertHelpRow("Please bear in mind that Cameo cannot teach you how to be a pattern maker, pattern grader, or marker maker. The software will provide you with all the tools to perform these skills well; however, your patterns will only be as good as your pattern making skills. To gain the needed skills, we recommend the purchase of pertinent texts including our textbook - <i>Digital Flat Pattern: The Apparel Designer's Handbook</i>. Flat pattern books will also provide you with many design and style ideas. Steps found in pattern making books can be used in Cameo to create the styles portrayed. See the Appendix for recommendations on pertinent textbooks.", sBodyText)
        sImageName = sImagePath + "CameoWelcome.png"
        ' The caption here is a single space rather than the empty string used elsewhere. How
        ' PlaceArticleImageBelow treats each is decided inside that helper, so keep the value as
        ' it is if the rendered result should stay the same.
        PlaceArticleImageBelow(sBodyText, sImageName, " ")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH1("Table of Contents", sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the chapter opening on the program's help options: an H1 chapter title and an H2
    ''' section, an intro row, three bullet lists of labelled options separated by dividers, two
    ''' notes, and five captioned screenshots. Each screenshot follows the pattern of setting the
    ''' path, setting the caption, placing the image and adding a divider. The last one gets no
    ''' divider, so the page ends on that image.
    ''' </summary>
    Friend Sub GettingHelp(ByRef sBodyText As String)
        InsertHelpH1("Chapter 1: Getting Started", sBodyText)
        InsertHelpH2("Program Help", sBodyText)
        InsertHelpRow("The Help button found on most Cameo screens launches the Cameo Help scren.  On this screen, you can access the following types of help.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each label is wrapped in a span with class textHelpLabel. The doubled quotes are the
        ' Visual Basic escape for a quote inside a string literal, so the emitted markup has the
        ' attribute value in ordinary double quotes.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Contents:</span> displays the on-screen help organized by module and topic.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Index:</span> displays the help contents organized in alphabetical order.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Learning Cameo:</span> displays a list of all Cameo written step by step projects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Pattern Classes:</span> displays a list of beginning and advanced flat pattern classes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Articles:</span> displays a list of informative articles and tutorials written by our support staff.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Get Fit:</span> provides all the documentation for taking measurements, drafting and printing fit garments, and getting fit help.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style Settings:</span> displays the list of fit and design settings available in the Pattern Libraries.", sBodyText)
        ' GetArrowColor is evaluated again for every bullet, so each item gets whatever colour it
        ' returns at the moment of that call rather than one value fixed for the whole list.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Videos:</span> displays the list of videos to help you learn to use your program.  The list of videos displayed will vary in each module.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' This divider and the one after the next list split the options into three groups: help
        ' tabs, documents opened as PDFs, and support items. Each group is its own Create and End
        ' pair, so a new option belongs inside the pair of its group.
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Program Help Guide:</span> opens the Cameo Help Guide in PDF format in Adobe Reader.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Settings Guide:</span> opens the Cameo Pattern Libraries and Fit Garments Design and Fit Settings Guide in PDF format in Adobe Reader.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Measuring Guide:</span> opens the Cameo Guide for taking body measurements and evaluating the fit of your garments in PDF format in Adobe Reader.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Learning Checklist:</span> opens the checklist that describes the order in which to learn the program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Command Reference Card:</span> display the two-letter commands for the Pattern Design module in PDF format in Adobe Reader.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Support Ticket:</span> opens the form for requesting technical support to provide sufficient information for assistance.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">EULA:</span> displays the Cameo End User License Agreement.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Notes are emitted through InsertHelpNoteHTML after the last list has been ended, so they
        ' sit between the lists and the screenshots rather than inside any list.
        InsertHelpNoteHTML("Check the WMP setting on the toolbar to view the videos outside of the program in Windows Media Player.", sBodyText)
        InsertHelpNoteHTML("Press the Print button on the toolbar to print the current lesson, class, or article.", sBodyText)
        ' Screenshot paths are sImagePath plus a path relative to the help images folder. Here the
        ' result is sImagePath followed by learning\intro\GuideHelpButton.png, with no separator
        ' added because sImagePath already ends in a backslash.
        sImageName = sImagePath + "learning\intro\GuideHelpButton.png"
        sCaption = "Cameo Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\GuideHelpCenter.png"
        sCaption = "Cameo Help Center"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\GuideLibHelpCenter.png"
        sCaption = "Cameo Libraries Help Center"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\HelpVideos.png"
        sCaption = "Cameo Tutorial Videos"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\HelpGuides.png"
        sCaption = "Cameo PDF Help Guides"
        ' Final screenshot of the page. Unlike the four before it, no divider follows it, so the
        ' last element on the page is this image and its caption.
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
    End Sub

    Friend Sub GuideSystemSetup(ByRef sBodyText As String)
        InsertHelpH1("Cameo System Setup", sBodyText)
        InsertHelpRow("", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "", sBodyText)
        EndBulletListRowHTML(sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<strong></strong>.", sBodyText)
        sImageName = sImagePath + ".png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the guide's File Management section: a heading, rows about the installed folders, and
    ''' a bullet list describing each folder. Three folder screenshots follow, then a paragraph on
    ''' the automatic backup made on exit, the steps to reach and restore that backup, and a closing
    ''' screenshot.
    ''' </summary>
    Friend Sub GuideFileManagement(ByRef sBodyText As String)
        InsertHelpH2("File Management", sBodyText)
        InsertHelpRow("", sBodyText)
        InsertHelpRow("During the Cameo installation process, the following folders (directories) will be created.  <strong>DO NOT</strong> delete these folders.  Cameo will not function properly if these folders are deleted. ", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This folder list repeats the list in FileManagement item for item, with one extra
        ' TechDrawings entry at its end: fourteen items here against thirteen there. The two
        ' copies are separate literals, so editing a folder description in one does not change the
        ' other.
        AppendBulletItemHTMLArrow(GetArrowColor, "Charts - measurement chart reports and  chart photos.  Measurement charts are stored in the CameoStyles.sdf file and cannot be accessed directly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contents - reprints and toolbar layouts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Databases - all backup .sdf database files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drawings - technical drawings for pattern libraries.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Examples - Cameo tutorial project file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Help - on-screen help and PDF formatted files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Movies - movie tutorials.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns - patterns and symbols you create with Cameo.  All files saved from the pattern libraries will be automatically saved in the Patterns folder corresponding to the body type and selected garment type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns\Backup - back up pattern files from Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Images - drawings and illustrations used in the Cameo reports.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Layouts - saved layout files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Patterns - base patterns, tagged and ruled patterns, and client and graded patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Reports - client reports, material reports, rule tables, garment specifications, sewing specifications, costing reports, style reports, pattern library summaries and vendor reports.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "TechDrawings - technical drawings created in Line for Line.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Folder screenshots live under the SysMgr subfolder of sImagePath. Each is placed with a
        ' caption taken from sCaption and is followed by a divider, which keeps consecutive images
        ' apart.
        sImageName = sImagePath + "SysMgr\FoldersProgram.png"
        sCaption = "Cameo Program Folder"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "SysMgr\FoldersPatterns.png"
        sCaption = "Cameo Patterns Folder"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "SysMgr\FoldersStyles.png"
        sCaption = "Cameo Styles Folder"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' The backup paragraph comes before its steps list. The four steps follow the order a user
        ' performs them, from opening the backup folder to copying the folders back over the
        ' program's own.
        InsertHelpRow("The program automatically backs up the databases and folders that house your measurement charts, settings, and pattern files each time you exit the program.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To access the back up folder, click the <span class=""txt-dkbluebold"">FOLDER</span> button on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">DOCUMENTS\BluefernLabs\Cameo</span> folder will open BEHIND the program folders window.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To restore the back up files, open Windows File Manager or Computer and browse to the <span class=""txt-dkbluebold"">DOCUMENTS\BluefernLabs\Cameo</span> folder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Copy and paste the Databases, Patterns, and Styles folders into the Cameo folder making certain to replace the existing folders and files.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath + "SysMgr\FoldersBackup.png"
        sCaption = "Cameo Back Up Folders"
        PlaceHelpImageBelow(sImageName, sCaption)
    End Sub

    ''' <summary>
    ''' Writes the recommended learning order: two help screenshots with dividers, an intro row, and
    ''' then nine H3 sections, each holding exactly one bullet list of steps. The section order is
    ''' the learning sequence itself, so a new section goes where it falls in that sequence rather
    ''' than at the end.
    ''' </summary>
    Friend Sub LearningCameo(ByRef sBodyText As String)
        InsertHelpH2("Learning Cameo", sBodyText)
        InsertHelpRow("Click On the <span class=""txt-dkbluebold"">HELP</span> button on any screen to go to the Cameo Help Center.", sBodyText)
        ' Captions in this sub are passed as literals, the first one empty, so sCaption is never
        ' touched here.
        sImageName = sImagePath + "sysmgr\helpbutton.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)
        ' Each instructional row is followed by the screenshot it describes and then a divider, so
        ' text and image stay paired when blocks are moved.
        InsertHelpRow("To view and print the Cameo Learning Checklist, click on PDF Guides on the Help Center toolbar and choose Cameo Learning Checklist.  The checklist will open in Adobe Reader.", sBodyText)
        sImageName = sImagePath + "learning\intro\helpguides.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Help Guides")
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("We recommend that you learn to use Cameo in the following order:", sBodyText)
        InsertHelpH3("System Manager", sBodyText)
        ' Every section below has the same shape: an H3 heading, CreateBulletListRowHTML with
        ' sColSpan, the items, and then EndBulletListRowHTML before the next heading. Keep that
        ' pairing when adding or moving a section.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Cameo Home screen", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make program settings including display units", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Locate the Cameo Help Guides on the Help Center screen", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch Introduction to Cameo video", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - File Management", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Create a file management scheme", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Pattern Design", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction to Pattern Design", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Pattern Design lessons", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Introduction to Pattern Design video", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Introduction to CAD class on the Pattern Classes tab", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the tutorial videos for each Pattern Design command", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Pattern Design project", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - Closing Boundaries", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Article - Tracing Digital Patterns - for details on how to digitize paper patterns", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the video on Determining Body Side", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-redbold"">If you are new to computerized flat pattern, you can get information about our textboo, Digital Flat Pattern, on our website at bluefern.example.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Fit Garments and Pattern Libraries", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction to Pattern Libraries", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - <span>Determining Your Fit Models</span>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review measuring and fit instructions", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save the base measurement chart for your fit models", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete and test your fit garments", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter and save design and fit settings for your fit models", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review Fit Garments and Pattern Libraries in the Help Guide", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Style Manager", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Style Manager lessons", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Style Manager project videos", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Style Manager project - Create Style Sheet", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Style Manager project - Create Pattern Sheet", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Style Manager project - Create Materials Record", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review Style Manager In the Help Guide", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' At eleven steps this is the longest list in the sub. The video items come after the
        ' lesson reviews, and the grading-method step comes last.
        InsertHelpH3("Made To Fit Or Grading", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction To Made To Fit Or Grading", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Made To Fit Or Grading articles", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - Determining Your Fit Models", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - Creating Proper Patterns", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - Determining Base Sizes", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lesson - Determining the Body Side", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Introduction To Made To Fit Or Grading videos", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the tutorial videos For Made To Fit Or Grading", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the video On Determining Body Side", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Made To Fit Or Grading project", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "For Grading, determine the most appropriate grading method", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Marker Layout", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction To Marker Layout", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Learning Cameo lessons On creating And laying markers", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Introduction To Marker Layout video", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the tutorial video On Marker Layout", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Marker Layout project", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Line For Line", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction To Line For Line", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Line For Line lessons", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the Line For Line project", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Line For Line video", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review Chapter 10 In the Help Guide", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH3("Specification And Costing Sheets", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Introduction To Specifications", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Specifications And Costing lessons", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review Line For Line In the Help Guide", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The last section of the sub. Its list is ended here, so nothing is left open when
        ' control returns to the caller.
        InsertHelpH3("Printing, Plotting, And Cutting", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the Printing And Assembling Patterns lessons", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article - Printing To PDF", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the videso On Printing And Assembling the Patterns", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review Printing, Plotting, And Cutting In the Help Guide", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the demonstration walkthrough: an H2 with four intro rows, then eight H4 subsections
    ''' and one H3 for the libraries. Each subsection is made of rows or a bullet list followed by
    ''' screenshots. Most images pass their caption as a literal; only the Get Fit screenshot goes
    ''' through sCaption. The divider after the last image is emitted only when gbPrintDoc is True.
    ''' </summary>
    Friend Sub CameoDemo(ByRef sBodyText As String)
        InsertHelpH2("Getting Started", sBodyText)
        InsertHelpRow("This document will guide you through the process of evaluating Cameo v8 prior To purchasing it.  Cameo Is a suite Of three modules And five libraries all Of which have been included In this installation.  All Of the Cameo help guides, articles, And videos have also been included In the demonstration version To show you how everything works.", sBodyText)
        ' The second intro row wraps its final sentence in a strong element, so that sentence
        ' carries its own emphasis markup inside the string.
        InsertHelpRow("Cameo Is very powerful program.  There Is virtually no two-dimensional pattern that you cannot create In Cameo.  As a result, it may also be a difficult program To learn.  <strong>You will need To take some time To read the documentation, watch the tutorial videos, And practice some New skills To take full advantage Of all that Cameo has To offer.</strong>", sBodyText)
        InsertHelpRow("While In demonstration mode, you will Not be able To save Or print your own patterns.  A sample style, measurement chart, And patterns have been included so that you can Try Each Of the modules	And browse through the pattern libraries.", sBodyText)
        InsertHelpRow("If you wish To Try Cameo With your own patterns And styles, we Do offer a 15 day money back guarantee.", sBodyText)

        ' Subsections here use H4 headings under the H2 above, and each starts a new block of
        ' rows, lists or screenshots.
        InsertHelpH4("Getting Help", sBodyText)
        InsertHelpRow("We have <strong>totally free technical support</strong> even For the Cameo demonstration program so Do Not hesistate To ask questions.  We will be happy To help.", sBodyText)

        InsertHelpH4("Cameo System Manager", sBodyText)
        InsertHelpRow("When you first launch Cameo from the desktop icon, it opens To the System Manager.  From the System Manager, you can access all Of the	Cameo features, modules And libraries.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Take a few minutes to become familiar with the Cameo Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Home screen provides links to all program functions, instruction guides, tutorials, technical support And updates. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired feature from the available options.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The home screen image sits under the HomeScreens subfolder and, like most images in this
        ' sub, is followed by a divider.
        sImageName = sImagePath + "HomeScreens\CameoHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Home Screen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Learning Cameo", sBodyText)
        InsertHelpRow("The Cameo Help Guides, tutorials, articles, on-screen help, And project videos will provide everything you need To learn the Cameo program.  Teach yourself following the order Of the Help Guide And the steps outlined below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Read through the Cameo Help Guide.  The Cameo Help Guide can be accessed by choosing Program Help On any Cameo screen.  The Help Guide has been provided In PDF format And can be printed, If desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the Learning Cameo tab on any Cameo Help screen to read lessons pertinent to each Cameo module Or library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click On the Articles tab On any Cameo Help screen To read articles pertinent To Each Cameo Module Or library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Complete the written projects for each purchased module.  The written projects can be found at the end of each chapter in the Cameo Help Guide or on the module's Help screen Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the on-screen help topics and index for quick help.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Six help-screen screenshots from learning\intro follow in a row. The first five each end
        ' with a divider so neighbouring images stay apart; the sixth is placed through
        ' PlaceHelpImageBelow with sCaption.
        sImageName = sImagePath + "learning\intro\CameoHelpScreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Help Center")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\HelpGuides.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Help Guides")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\CameoLearningTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Learning Tab")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\CameoStyleSettingsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Style Settings Tab")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\CameoArticlesTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Articles Tab")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\intro\CameoGetFitTab.png"
        sCaption = "Cameo Get Fit Articles and Tutorials"
        PlaceHelpImageBelow(sImageName, sCaption)

        ' The videos subsection follows the Get Fit screenshot directly, with no divider between
        ' them.
        InsertHelpH4("Watch Introductory Videos", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Help on the Cameo Home screen and watch the Introduction to Cameo videos.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the Videos tab on the Cameo Help screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "These videos will provide a general overview of the Cameo Apparel Software System.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath + "learning\intro\CameoVideosTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Videos Tab")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Creating and Editing Patterns", sBodyText)
        ' Five rows of text come before the three Pattern Design screenshots, and each of those
        ' screenshots ends with a divider.
        InsertHelpRow("The Pattern Design module is the main Cameo module where you will create and edit patterns.  A sample file has been provided with this demonstration so that you can try the tools and features in Pattern Design.", sBodyText)
        InsertHelpRow("The Pattern Design module may be a bit intimidating at first.  You will need CAD (computer aided design) skills and pattern making skills to use Pattern Design. Our written and video documentation will teach you the CAD skills you need to use Cameo.", sBodyText)
        InsertHelpRow("Our Digital Flat Pattern textbook provides instructions on how to make patterns on the computer, if this is something you have not done before.", sBodyText)
        InsertHelpRow("Digital Flat Pattern was created to work directly with the tools in Cameo to teach you how to make patterns on the computer.", sBodyText)
        InsertHelpRow("You can get information about Digital Flat Pattern on our website at bluefern.example", sBodyText)
        ' Demo screenshots use a demo/ prefix with a forward slash, appended verbatim to
        ' sImagePath. PDSScreen, for example, becomes sImagePath followed by demo/PDSScreen.png,
        ' so the path mixes backslashes and a forward slash, and this code passes it on unchanged.
        sImageName = sImagePath + "demo/PDSScreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/PDSTools.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design Tools")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/DFP.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Digital Flat Pattern textbook")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Resizing Patterns", sBodyText)
        ' Two screenshots follow, one for each resizing module, each with a literal caption and a
        ' divider.
        InsertHelpRow("Once you have created your patterns in Pattern Design, they can be resized in either Made to Fit or Grading.  A sample style that can be opened in Made to Fit and Grading has been provided so that you can see how these modules work.", sBodyText)
        sImageName = sImagePath + "demo/MTFStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Made to Fit")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/GradeStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grading")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Creating Markers", sBodyText)
        ' One descriptive row, then two marker screenshots, the sample marker before the graded
        ' one.
        InsertHelpRow("Marker Layout provides the means to determine the amount of fabric needed for making a particular garment and creating the cutting guide for laying the patterns efficiently on the fabric.  Marker Layout can be used to create sample, client, and production markers with multiple styles and sizes.  Separate layouts can be created for self fabrics, linings, interfacings, etc.", sBodyText)
        sImageName = sImagePath + "demo/LYTSample.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sample Marker")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/LYTGraded.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Graded Marker")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Style Management and Specifications", sBodyText)
        InsertHelpRow("For Made to Fit, Grading, and Marker Layout, you will need a style sheet and a pattern sheet created in the Style Manager.  A sample style sheet and pattern sheet have been provided in this demonstration program.", sBodyText)
        InsertHelpRow("Sample garment, sewing, and pattern specifications sheets have also been included as well as a sample costing sheeting.", sBodyText)
        ' Seven screenshots follow, each with a literal caption and a divider, from the style
        ' sheet through to the costing sheet.
        sImageName = sImagePath + "demo/StyleSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/PatternSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/MaterialSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Material Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/GarmentSpec.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specifications")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/SewingSpec.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sewing Specifications")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/PatternSpec.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Specifications")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/CostingSpec.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Costing Sheet")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Fit Garments and Pattern Libraries", sBodyText)
        InsertHelpRow("To browse the styles in each of the Pattern Libraries or the Fit Garments module, launch the library and load one of the sample measurement charts.	Then choose any of the available garment types to see the style options and settings.", sBodyText)
        sImageName = sImagePath + "demo/MeasWomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Chart Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/FGScreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "demo/LibScreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Libraries")
        ' When gbPrintDoc is True, a divider closes the page after the last image; otherwise the
        ' page ends on the image itself. ProgramUpdates, TechSupport, FileManagement and
        ' RestoreFiles end the same way.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the updates page: a bullet list of update terms, then an H3 with the download steps
    ''' as a second list, and one screenshot. The divider after that screenshot is emitted only when
    ''' gbPrintDoc is True.
    ''' </summary>
    Friend Sub ProgramUpdates(ByRef sBodyText As String)
        InsertHelpH2("Program Updates", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Bluefern Labs, Inc. offers free updates within a version to our registered users.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "These version updates are intermediate product releases that enhance existing features or solve minor problems.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Free updates are available until the next new numbered version is released.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("Downloading Updates", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The steps follow the order a user performs them on screen, from SETTINGS to the DOWNLOAD
        ' button. The button name is wrapped in a strong element inside the string.
        AppendBulletItemHTMLArrow(GetArrowColor, "To access these updates, choose SETTINGS on the left side on the Cameo Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the UPDATES tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Updates screen will display the date of the current update and, if your computer is connected to the internet, will notify you if a newer update has been posted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Connect to the internet and click on the <strong>DOWNLOAD</strong> button to launch the Updates page on our website.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The screenshot path uses the lowercase sysmgr subfolder, and the caption is passed as a
        ' literal.
        sImageName = sImagePath + "sysmgr\smupdates.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Program Updates")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the support page: rows on entitlement and hours, a map screenshot with an empty
    ''' caption and a divider, a three-item contact list, and another divider. Then come the
    ''' support-form paragraph, a seven-step list on filling in and sending the form, and a final
    ''' screenshot whose trailing divider depends on gbPrintDoc.
    ''' </summary>
    Friend Sub TechSupport(ByRef sBodyText As String)
        InsertHelpH2("Technical Support", sBodyText)
        InsertHelpRow("As a registered user, you are entitled to technical support provided free of charge.", sBodyText)
        InsertHelpRow("We would greatly appreciate that you take the time to contact us before you become frustrated.  We can often solve the problem in a matter of minutes.  We are definitely here to help you!", sBodyText)
        InsertHelpRow("Our telephone support is available Monday through Friday from 9:00 AM to 4:30 PM Central Time USA.", sBodyText)
        sImageName = sImagePath + "sysmgr\timezonemap.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("Available support methods include:", sBodyText)
        ' Contact details here are plain bullet items with no label markup. TitlePage, by
        ' contrast, wraps each label in a txt-dkbluebold span.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Telephone support: 555-010-0100", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "E-mail support: support@bluefern.example ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Website: www.bluefern.example", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("A Technical Support Report Form has been provided for your convenience and to speed the support process.  Please complete the form and email to support@bluefern.example.  Technical support is often provided on weekends and evenings through email.  Using the Technical Support Report Form will ensure that we have sufficient information to provide assistance. ", sBodyText)
        ' The form steps follow the order a user fills in the form: open it, check the prefilled
        ' fields, and enter the module, errors and comments. The last two items are alternatives,
        ' Email or Export, depending on the kind of email program used.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To use this form, choose Program Help from the Cameo System Manager and then click on Technical Support.  Click the link to submit a technical support report and the the Technical Support Report screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Registered User, Telephone, Email, and Customer ID fields will be filled in.  You can make changes to the Telephone and Email fields, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter the Cameo module that is generating the error message.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter any error messages in the Error Messages field.  You can open the Cameo Error Log by pressing the Log button.  Copy and paste the contents of the error log into the Error Messages field, if applicable.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter any additional comments that you wish to provide in the Comments field.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To email this form, press the Email button.  If you have a client-based email program such as Eudora or Thunderbird, your default E-mail program should launch with the Mail To Address and the Reply Address set.  The error information, comments, and Customer ID should appear in the body of the message.  Send the E-mail to support@bluefern.example.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you use web-based email such as yahoo.com, gmail.com, or hotmail.com, you will need to save the report to a Notepad .txt file.  To create a Notepad file that can be emailed or faxed, press the Export button.  Attach the text file to an email or copy and paste the contents directly into the body of an email and send to support@bluefern.example.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath + "sysmgr\smtechreport.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the stand-alone File Management page: a warning row, a thirteen-item folder list, and
    ''' one folders screenshot with an empty caption. The divider after it is emitted only when
    ''' gbPrintDoc is True.
    ''' </summary>
    Friend Sub FileManagement(ByRef sBodyText As String)
        InsertHelpH2("File Management", sBodyText)
        InsertHelpRow("During the Cameo installation process, the following folders (directories) will be created.  <strong>DO NOT delete these folders.</strong>  Cameo will not function properly if these folders are deleted.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Charts - measurement chart reports and  chart photos.  Measurement charts are stored in the CameoStyles.sdf file and cannot be accessed directly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contents - reprints and toolbar layouts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Databases - all backup .sdf database files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drawings - technical drawings for pattern libraries.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Examples - Cameo tutorial project file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Help - on-screen help and PDF formatted files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Movies - movie tutorials.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns - patterns and symbols you create with Cameo.  All files saved from the pattern libraries will be automatically saved in the Patterns folder corresponding to the body type and selected garment type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns\Backup - back up pattern files from Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Images - drawings and illustrations used in the Cameo reports.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Layouts - saved layout files.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Patterns - base patterns, tagged and ruled patterns, and client and graded patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Reports - client reports, material reports, rule tables, garment specifications, sewing specifications, costing reports, style reports, pattern library summaries and vendor reports.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' A single image with an empty caption. Nothing else is appended after it unless
        ' gbPrintDoc is True.
        sImageName = sImagePath + "sysmgr\Folders.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the backup and restore page in two halves. The first explains the three user folders
    ''' and the automatic copy made on exit, adds two notes, lists how to open the backup folder and
    ''' shows three screenshots. The second, under an H4, lists the restore steps and shows three
    ''' more. Every image gets its caption through sCaption and a divider, except that the last
    ''' divider depends on gbPrintDoc.
    ''' </summary>
    Friend Sub RestoreFiles(ByRef sBodyText As String)
        InsertHelpH2("Back Up and Restore Files", sBodyText)
        InsertHelpRow("We highly recommend that you back up all Cameo user-created files on a regular basis.  Cameo user-created files are stored in three folders - Databases, Styles, and Patterns.  Backing up the files in these three folders will prevent loss of work due to computer crashes.", sBodyText)
        InsertHelpRow("You can also share pattern files, markers, images, and reports with others in your company or transfer your entire Cameo user-created files to another computer by saving the contents of these three folders and copying them to the Cameo folder on the new computer.", sBodyText)
        InsertHelpRow("The program automatically backs up these three folders in the File Explorer <span class=""txt-dkbluebold"">DOCUMENTS\BluefernLabs\Cameo</span> folder each time you exit the program.", sBodyText)
        ' Both notes go through InsertHelpNoteHTML with their whole text inside a strong element,
        ' which sets them apart from the ordinary rows before them.
        InsertHelpNoteHTML("<strong>If you have an auto back up utility such as IDrive or Carbonite, make certain to add this folder to your auto back up schedule to prevent loss of work.</strong>", sBodyText)
        InsertHelpNoteHTML("<strong>If you do not have an auto back up utility, copy this folder to an alternate location such as flash drive or external hard drive.</strong>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To access the back up folder, click the <span class=""txt-dkbluebold"">FOLDER</span> button on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">DOCUMENTS\BluefernLabs\Cameo</span> folder will open BEHIND the Cameo program folders window.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' sCaption is reassigned before each placement, so each of these images carries its own
        ' caption rather than the previous one.
        sImageName = sImagePath + "sysmgr\folders.png"
        sCaption = "Cameo Folders"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' This screenshot comes from the HomeScreens subfolder, while its neighbours come from
        ' sysmgr; every path is still relative to sImagePath.
        sImageName = sImagePath + "HomeScreens\HomeFolder.png"
        sCaption = "Folder on Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "sysmgr\foldersbackup.png"
        sCaption = "Back Up Files Location"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' The restore half starts here. Its two steps come before the three screenshots that show
        ' copy, paste and replace, in that order.
        InsertHelpH4("To restore Cameo files:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To restore folders that have been backed up, copy them from the back up location and paste the files into the Cameo folder.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make certain to overwrite or replace the existing folders and files when prompted.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath + "sysmgr\restore1.png"
        sCaption = "Copy Files from Back Up Location"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "sysmgr\restore2.png"
        sCaption = "Paste Files to Program Folder"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "sysmgr\restore3.png"
        sCaption = "Replace Existing Files"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the title page: the title heading, five legal and credit rows, and an H2 with a
    ''' three-item contact list whose labels use the txt-dkbluebold class. A divider and four
    ''' closing rows follow, each row wrapped in a txt-dkgraybold span. No image is placed, so
    ''' sImageName and sCaption keep whatever values they held before.
    ''' </summary>
    Friend Sub TitlePage(ByRef sBodyText As String)
        InsertHelpH1("Cameo Help Guide", sBodyText)
        InsertHelpRow("This publication, or any part thereof, may not be reproduced in any form, by any method, for any purpose, without the express written consent of Bluefern Labs, Inc.", sBodyText)
        InsertHelpRow("The software described in this document is furnished subject to a Software License and Limited Warranty Statement and may be used or copied only in accordance with the terms of that license.", sBodyText)
        InsertHelpRow("The information in this manual is furnished for informational purposes only, is subject to change without notice, and should not be construed as a commitment by Bluefern Labs, Inc. Bluefern Labs, Inc. assumes no responsibility or liability for inaccuracies or errors that may appear in this manual.", sBodyText)
        InsertHelpRow("Cameo and Bluefern Labs are trademarks of Bluefern Labs, Inc.", sBodyText)
        InsertHelpRow("Cameo manual and software written and designed by Jane Doe, Ph.D. Cameo Sewing Help and Tutorials written by Jane Doe, Ph.D. and Mary Roe.", sBodyText)
        InsertHelpH2("Customer Service and Technical Support", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Telephone:</span> 555-010-0100", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">E-mail:</span> support@bluefern.example", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Web Site:</span> www.bluefern.example", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        ' Each closing line is its own row wrapped in its own span, so every line carries the
        ' txt-dkgraybold styling independently of the others.
        InsertHelpRow("<span class=""txt-dkgraybold"">Copyright 1995-Present Bluefern Labs, Inc.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">All Rights Reserved.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Printed and Manufactured in the United States of America.</span>", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Bluefern Labs, Inc., Springfield, ST, 00000, USA</span>", sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the recommended-reading page: an H2, then two H3 groups, pattern making and grading,
    ''' each holding one bullet list of references. The Appendix H1 is emitted only when gbPrintDoc
    ''' is True. Otherwise the page begins at the H2.
    ''' </summary>
    Friend Sub PatternMakingTexts(ByRef sBodyText As String)
        If gbPrintDoc Then InsertHelpH1("Appendix", sBodyText)
        InsertHelpH2("Recommended Texts", sBodyText)
        InsertHelpH3("Pattern Making Texts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' References are plain strings, one per bullet, kept in a fixed order rather than sorted,
        ' so a new reference appears wherever its line is inserted.
        AppendBulletItemHTMLArrow(GetArrowColor, "Doe, J. (2023) Digital Flat Pattern: The Apparel Designer's Handbook. Bluefern Labs, Inc. Springfield, ST.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Armstrong, H. (2000). Patternmaking for Fashion Design, 3rd Edition. Upper Saddle River, NJ: Prentice Hall.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Handford, J. (1984) Professional Patternmaking for Designers: Women 's Wear and Men's Casual Wear. Redondo Beach, CA: Plycon Press.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Hollen, N. and Kundel, C. (1993). Patternmaking by the Flat Pattern Method. 7th Edition. New York: Macmillan Publishing Co.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Roberts, E. and Onishenko, G. (1985). Fundamentals of Men's Fashion Design: A Guide to Casual Clothes. 2nd Edition. New York: Fairchild Publications.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Kawashima, M. (1980). Fundamenals of Men's Fashion Design: A Guide to Tailored Clothes. 1st Edition. New York: Fairchild Publications.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Jaffe, H. and Rosa, R. (1990). Childrenswear Design. 2nd Edition. New York: Fairchild Publications.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Aldrich, W. (1997). Metric Pattern Cutting for Menswear. 3rd Edition. Oxford, England: Blackwell Science.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Arendse, M. (2000). Couture Bridalwear: Pattern Layout and Design. Washington, D.C.: Brassey, Inc.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The grading group is a second H3 with its own two-item list, placed after the pattern
        ' making group.
        InsertHelpH3("Grading Texts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Handford, J. (1980). Professional Pattern Grading for Women's Men's and Children's Apparel. Redondo Beach, CA: Plycon Press.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Price, J. and Zamkoff, B. (1996). Grading Techniques for Fashion Design. New York: Fairchild Publications.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the federal stitch classes page: an H2, an intro row, and then one H3 per class,
    ''' numbered in hundreds from 100 to 700 in ascending order. Where a class has a list, each
    ''' item's number begins with its class's hundreds digit: for example, 101, 103 and 104 sit
    ''' under class 100, and 602, 605 and 607 sit under class 600.
    ''' </summary>
    Friend Sub FederalStitchTypes(ByRef sBodyText As String)
        InsertHelpH2("Federal Stitch Types", sBodyText)
        InsertHelpRow("There are seven basic classes of stitches identified by the Federal Specifications Board.  These classes are:", sBodyText)

        ' Each class is its own H3 with its own Create and End list pair. Adding a stitch means
        ' adding one AppendBulletItemHTMLArrow line inside the right pair, kept in numeric order.
        InsertHelpH3("100 Single Thread Chainstitch", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "101 Single Thread Chainstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "103 Single Thread Blindstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "104 Saddle(Stitch)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("200 Hand(Stitches)", sBodyText)

        ' Class 300 lists five lockstitch types, from 301 to 314. Types 306, 313 and 314 share the
        ' same description and differ only by number.
        InsertHelpH3("300 Lockstitch", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "301 Lockstitch(-Hook and Bobbin)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "304 Zig Zag Lockstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "306 Blind(Lockstitch)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "313 Blind(Lockstitch)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "314 Blind(Lockstitch)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Class 400 lists five multi-thread types, from 401 to 407, in ascending order.
        InsertHelpH3("400 Multi-Thread Chainstitch", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "401 Two Thread Chainstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "402 Cording(Stitch)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "404 Zig Zag Chainstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "406 Coverseam(Stitch)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "407 Coverseam Elastic Stitch", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("500 Overedge and Safety Stitches", sBodyText)
        ' Class 500 holds eleven items, from 501 to 521, in ascending order. The parentheses carry
        ' the purl and thread-count details as plain text.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "501 Break Open Seaming (no purl, 1 thread)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "502 Bag Seams (no purl, 2 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "503 Serging and Blindhemming (purl on edge, 2 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "504 Serging (purl on edge, 3 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "505 Serging (double purl, 3 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "512 Seaming Stitch - Mock Safety (purl on edge, 4 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "514 Seaming Stitch (long upper looper, 4 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "515 Safety Stitch (4 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "516 Safety Stitch (5 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "519 Safety Stitch (6 threads)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "521 Hosiery Stitch (3 threads)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Class 600 lists three coverstitch types, 602, 605 and 607, closed by their own End call
        ' like every other class list.
        InsertHelpH3("600 Coverstitches", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "602 Coverstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "605 Coverstitch", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "607 Flat Seam Stitch", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("700 Single Thread Lockstitches", sBodyText)

    End Sub

#End Region

End Module
