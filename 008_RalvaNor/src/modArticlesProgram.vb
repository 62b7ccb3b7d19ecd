''' <summary>
''' Builds the text of seven fixed help articles as HTML by passing one string, by reference,
''' through a sequence of formatting helpers. The articles cover an introduction, import and export
''' options, upgrading, sending email, moving the program, error messages and frequently asked
''' questions. Each article sub receives the caller's body text and hands it to heading, row, note,
''' list, image and divider helpers in the exact order the content should appear. Nothing is
''' returned, so the caller must keep the same variable alive for the whole call. The module-level
''' image name and image path, and the list column-span value, are shared by every article.
''' </summary>
Module modArticlesProgram
    ''' <summary>
    ''' Scratch slot that several articles reuse for the full path of the next screenshot. Each
    ''' article overwrites it immediately before every image call, so no value carries over between
    ''' images or articles.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Root folder for help screenshots, built once from the global system path when the module's
    ''' fields are first initialised. Because it is ReadOnly, a later change to that global is not
    ''' picked up. Each image call appends a relative file name, for example "sysmgr\SMUpgrade1.png"
    ''' becomes the system path followed by "\Help\Images\sysmgr\SMUpgrade1.png".
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"

    ''' <summary>
    ''' Column-span value, held as a string, that is passed unchanged to every bullet-list and
    ''' numbered-list row this module opens. Changing it here changes every list in all the
    ''' articles.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Introduction article: a top heading, five plain paragraph rows and one welcome image. The
    ''' image divider is added only when the global print-document flag is True.
    ''' </summary>
    Friend Sub IntroductionToCameo(ByRef sBodyText As String)
        ' The H1 call comes first so that the article title precedes all later rows in the body
        ' text.
        InsertHelpH1("Cameo Help Guide", sBodyText)
        ' Each InsertHelpRow call adds one paragraph. The calls are in reading order because every
        ' helper receives the same ByRef string, so their order alone decides the output order.
        InsertHelpRow("Welcome to Cameo, the most powerful custom sewing pattern software in the world.  " _
            & "Cameo provides all the tools you need to design and resize patterns, and lay markers.", sBodyText)
        InsertHelpRow("Keep in mind, that while it is not magic, it is also not a pattern making IQ test.  " _
            & "If you are new to pattern making or pattern making software, there will be some new concepts to learn.", sBodyText)
        ' Inside a VB string literal a doubled quote produces one quote character, so this row
        ' carries inline HTML such as class="txt-dkbluebold" that styles the screen name.
        InsertHelpRow("Our help guides, and tutorial videos will walk you through the process of learning to use Cameo.  " _
            & "To access the guides mentioned below, choose Help on the <span class=""txt-dkbluebold"">HOME</span> screen and click on PDF Guides.  " _
            & "All help guides and movies can be accessed from the Help Center.", sBodyText)
        InsertHelpRow("Never fear, our friendly support staff and customer community are here to help you.", sBodyText)
        InsertHelpRow("So...lets get started!", sBodyText)

        ' Only a file name is added to the shared root. The result is the system path followed by
        ' "\Help\Images\CameoWelcome.png".
        sImageName = sImagePath & "CameoWelcome.png"
        ' An empty string is passed as the caption, unlike the other articles, which pass a short
        ' description for each screenshot.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        ' The trailing divider depends on the global print flag. When that flag is False, the
        ' article ends with the image and no divider.
        If gbPrintDoc = True Then
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Export and import options article: an intro row, then five H4 sections. Three of the
    ''' sections hold arrow bullet lists, and two hold prose rows, one of which is followed by a
    ''' highlighted note. A bold warning row closes the article.
    ''' </summary>
    Friend Sub ExportOptionsArticle(ByRef sBodyText As String)
        InsertHelpH1("Cameo Import/Export Options", sBodyText)
        InsertHelpRow("Cameo has a variety of import/export and file format options.  Please review the information below.", sBodyText)

        ' Each section follows the same pattern: an H4 heading, then either a list bracketed by a
        ' Create and an End call, or plain rows.
        InsertHelpH4("Patterns / Graded Nests / Markers", sBodyText)
        ' Every CreateBulletListRowHTML call here is matched by an EndBulletListRowHTML call
        ' before the next heading. The items must sit between the two calls to belong to that
        ' list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is evaluated again for each bullet rather than cached. Every item
        ' therefore gets whatever it returns at the moment of that call.
        AppendBulletItemHTMLArrow(GetArrowColor, "Cameo native .PAT file format", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Import/Export - standard AutoCAD DXF format", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Import/Export - raster formats - PNG, JPG, and BMP", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Export - PDF format - viewable in Adobe Acrobat Reader ", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The second list repeats the open, append, close bracket with three items and the same
        ' shared column span.
        InsertHelpH4("Reports / Style Sheets / Specification Sheets", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Cameo native RPT format - editable in the Cameo Report Editor", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "DOCX format - editable in Word and other word processors", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "PDF format - viewable in Adobe Acrobat Reader", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This section has no list. It uses a prose row followed by a note so that the driver
        ' requirement stands apart from the description.
        InsertHelpH4("PDF Format", sBodyText)
        ' The three string pieces are joined with & into a single argument, so they form one
        ' paragraph row rather than three.
        InsertHelpRow("Patterns, graded nests, and markers can be printed to the PDF format at full scale and printed remotely.  " _
            & "Patterns can be tiled to smaller paper sizes such as letter size and saved with registration markings and row and column numbers for taping together.  " _
            & "Patterns can also be saved to large format paper sizes for printing on wide-format printers or plotters. ", sBodyText)
        ' The note call, rather than a plain row, is used for the driver requirement. The product
        ' and article names inside it are wrapped in span tags with doubled quotes.
        InsertHelpNoteHTML("Cameo does not ship with PDF drivers.   " _
            & "The PDF format requires a PDF print driver such as - <span class=""txt-med boldtext txt-dkblue"">Cute PDF</span> " _
            & "which can be downloaded free of charge from the Cute PDF website.  " _
            & "Check out the article on - <span class=""txt-dkblue"">Printing to PDF</span> - on the Help Center Articles tab. ", sBodyText)

        ' The raster section is a single paragraph row that points to a tracing article by name.
        ' It has no list or image.
        InsertHelpH4("Raster Formats", sBodyText)
        InsertHelpRow("Digital photographs of full size or scaled patterns saved to any of the above raster file formats can be opened in Cameo, traced, and scaled to create extremely accurate patterns.  " _
            & "Review the article - <span class=""txt-med boldtext txt-dkblue"">Tracing Digital Patterns</span> - " _
            & "on the Help Center Learning tab for details. ", sBodyText)

        ' The DXF section is the longest list in this article, with five bullets between one
        ' Create call and one End call.
        InsertHelpH4("AutoCAD DXF-formatted files", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This file format can typically be opened in AutoCAD and similar true CAD programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You should also be able to import DXF formatted files created in true CAD programs such as AutoCAD and WinTopo into Cameo.", sBodyText)
        ' A bullet whose text is split with line continuations is still one item, because the
        ' pieces are concatenated before the call.
        AppendBulletItemHTMLArrow(GetArrowColor, "You may be able to open DXF files exported from Cameo into programs such as Gerber, Lectra, Assyst, and Optitex.  " _
            & "You will need to check with the manufacturer to determine the importing capabilities of these programs.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You should be able to open the Cameo DXF format in Corel Draw, Adobe Illustrator, and other similar vector-based art programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You may be able to import DXF files exported from programs such as Corel Draw and Adobe Illustrator.  " _
            & "Files exported from these types of program may not retain the scale when opened in Cameo though.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' A plain row with inline bold red styling closes the article, instead of a note call, and
        ' it comes after the last list is closed.
        InsertHelpRow("<span class=""boldtext txt-dkred"">BrivoMex CANNOT provide technical support for importing or exporting files from programs published by other companies.</span>", sBodyText)
    End Sub

    ''' <summary>
    ''' Upgrade article: intro rows, a note, one ten-step bullet list, and then four screenshots. A
    ''' divider sits between each pair of screenshots.
    ''' </summary>
    Friend Sub UpgradingArticle(ByRef sBodyText As String)
        InsertHelpH1("Upgrade Wizard", sBodyText)
        InsertHelpRow("The Cameo Upgrade Wizard converts data from Cameo v6 And v7 To Cameo v8.", sBodyText)
        InsertHelpRow("We highly recommend you complete the steps In the order listed below To ensure that your data Is upgraded correctly.", sBodyText)
        InsertHelpRow("All the data for your Cameo v6 Or v7 program is contained in the Databases folder.", sBodyText)
        InsertHelpRow("You will need to know the location of the database file and any patterns, charts, and summaries that you wish to import into Cameo v8.", sBodyText)
        ' The version note is placed before the list so that readers see it before the
        ' step-by-step instructions.
        InsertHelpNoteHTML("Data from Cameo v3, v4, and v5 CANNOT be imported into Cameo v8.", sBodyText)
        ' All ten upgrade steps share one list, so they render in the order of the Append calls
        ' that follow. Moving a call changes the order in which the steps are shown.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Download and install the final Cameo v6 or v7 update.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back up the Cameo v6 or v7 Databases, Charts, Patterns, and Summaries folders as instructed in the Cameo Help.", sBodyText)
        ' The inline span emphasises BEFORE. The doubled quotes inside the literal become the
        ' single quote characters of the class attribute.
        AppendBulletItemHTMLArrow(GetArrowColor, "Run the Cameo v8 Upgrade Wizard <span class=""txt-dkbluebold"">BEFORE</span> adding new styles to Cameo v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SETTINGS</span> on the Cameo v8 <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkbluebold"">UPGRADE WIZARD</span> tab and then click on Launch Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be certain Cameo v8 is closed prior to running the Cameo Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the location of your Cameo v6 or v7 files is somewhere other than the path showing in the Upgrade Wizard text box, " _
                                & "browse to select the location of the Cameo v6 or v7 files where ever you have saved them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">UPGRADE</span> button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After running the Upgrade Wizard, launch Cameo v8 and review clients, measurement charts, defaults, and styles " _
            & "<span class=""txt-dkbluebold"">BEFORE</span> adding new items to Cameo v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in Cameo v8.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Four images (homesettings, SMUpgrade1, SMUpgrade2, SMUpgrade3) are separated by three
        ' dividers. No divider follows the last image, so the article ends on the final
        ' screenshot.
        sImageName = sImagePath & "homescreens\homesettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Settings on Home Screen")
        InsertHelpImageDivider(sBodyText)
        ' The shared image-name field is reassigned before each call, so every
        ' PlaceArticleImageBelow call receives its own path and caption.
        sImageName = sImagePath & "sysmgr\SMUpgrade1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Launch Upgrade Wizard on Settings")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "sysmgr\SMUpgrade2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Browse to Files Location")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "sysmgr\SMUpgrade3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Upgrade Wizard")
    End Sub

    ''' <summary>
    ''' Email article: intro rows, an error example, two notes, and then five H2 sections, one for
    ''' each mail program. Each section holds an eight- or nine-step numbered list, and a divider
    ''' follows every section except the last. A single folder screenshot closes the article.
    ''' </summary>
    Friend Sub EmailArticle(ByRef sBodyText As String)
        InsertHelpH1("Sending Email to BrivoMex", sBodyText)
        InsertHelpRow("If you use a web based email program such as Gmail, Hotmail, or Yahoo or you see an error message similar to the one below, " _
            & "you will need to send email to BrivoMex Tech support manually.", sBodyText)
        ' The sample server error is shown as a paragraph row with an inline styled label, not as
        ' a note.
        InsertHelpRow("<span class=""txt-dkredbold"">ERROR</span>:  Service not available, closing transmission channel. The server response was 4.71.1...", sBodyText)
        ' Two consecutive note calls are used, so the name reminder and the other-providers advice
        ' appear as separate highlighted notes.
        InsertHelpNoteHTML("Be sure to include your <span class=""txt-dkbluebold"">FIRST AND LAST NAME</span> so we can look up your records.", sBodyText)
        InsertHelpNoteHTML("If you use another web based email, you will need to contact them for details on how to attach and send files.", sBodyText)

        ' Each mail-program section opens with an H2 heading followed by a numbered list, rather
        ' than the arrow bullet lists used elsewhere.
        InsertHelpH2("GMAIL", sBodyText)
        ' All five numbered lists in this article pass True as the first argument together with
        ' the shared column span. Each is closed by a matching EndNumberedListRowHTML call.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Gmail account at http://www.gmail.com.", sBodyText)
        AppendNumberedListItemHTML("In Gmail, click the Compose button.", sBodyText)
        AppendNumberedListItemHTML("To attach a summary, a measurement chart or a pattern file, click the Paperclip Icon at the bottom of the compose window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the Cameo folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        ' The support address is styled in a green bold span. The same item text is repeated in
        ' each section's list.
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        ' The list must be closed here before the divider and the next H2 heading are added.
        EndNumberedListRowHTML(sBodyText)

        ' A divider separates consecutive mail-program sections. There are four dividers for five
        ' sections, and none follows the last section.
        InsertHelpImageDivider(sBodyText)

        ' The second section repeats the structure of the first (heading, numbered list, divider)
        ' with its own steps.
        InsertHelpH2("HOTMAIL", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Hotmail account at http://www.hotmail.com.", sBodyText)
        AppendNumberedListItemHTML("Click the New Message link.", sBodyText)
        AppendNumberedListItemHTML("Click the Attach and then the File link.", sBodyText)
        AppendNumberedListItemHTML("Click the Browse button and browse to the location of the Cameo folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Ok and then Attach Another if you want to do more than one attachment.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        ' The third section lists nine steps, one more than the second, because it adds a
        ' confirmation step after attaching.
        InsertHelpH2("OUTLOOK", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Microsoft Outlook.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new e-mail by clicking on the New icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Insert file icon that looks like a small paper clip, or click on Insert at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the Cameo folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Once you've located the file, double-click to attach it.", sBodyText)
        AppendNumberedListItemHTML("If successfully attached, you should see an icon of the file in the body of your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        ' The fourth section again has nine steps, including a check that the attachment appears
        ' in the message.
        InsertHelpH2("YAHOO", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Yahoo account at http://www.yahoo.com.", sBodyText)
        AppendNumberedListItemHTML("Click Compose in the top left-hand corner.", sBodyText)
        AppendNumberedListItemHTML("Either drag and drop the files you're sending into the message body or click the Paper clip Icon at the bottom of the screen.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the Cameo folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file names in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        ' The last section has eight steps and is followed directly by the closing image, with no
        ' divider.
        InsertHelpH2("THUNDERBIRD", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Mozilla Thunderbird.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new one by clicking on the Write icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Attach icon; it looks like a large paper clip and is located at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the Cameo folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file name(s) in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Several list steps say to browse to the folders "shown below". This final screenshot is
        ' what they refer to, so it must stay after all five sections.
        sImageName = sImagePath & "sysmgr\folders.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Summaries Folder")
    End Sub

    ''' <summary>
    ''' Move and reinstall article: a three-item bullet list, a five-item indented bullet list, then
    ''' a styled address row, a backup note and a folder row.
    ''' </summary>
    Friend Sub MoveProgramArticle(ByRef sBodyText As String)
        InsertHelpH1("Reinstalling or Moving to a New Computer", sBodyText)
        ' The first list ends with an item that ends in a colon. That item introduces the indented
        ' list, so the two lists must stay in this order.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To reinstall your program or move your program to a new computer, launch your web browser.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Copy the link below to go to our website.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Follow the instructions on the web page to:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The second list is opened and closed separately and uses the Indented append helper. Its
        ' items therefore render as sub-points of the preceding item.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "download and install the setup file for your program", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "retrieve your product key", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "deactivate your software on your old computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "activate the software on your new computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "retrieve and restore your data", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The styled address row comes after both lists because an earlier bullet tells the reader
        ' to copy the link below.
        InsertHelpRow("<span class=""txt-dkgreenbold"">https://www.brivomex.com/installs/movecameo8.htm</span>", sBodyText)
        ' The note ends with "found at", and the next row supplies the folder path. The two calls
        ' therefore read as one sentence and must stay adjacent.
        InsertHelpNoteHTML("Your data is automatically backed up each time you exit the program. The back up folders and files can be found at", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\Cameo</span>.", sBodyText)
    End Sub

    ''' <summary>
    ''' Error-message article: intro rows, two notes and a divider, then a support-ticket section
    ''' with two H3 subsections (online and offline), each with a bullet list and screenshots. It
    ''' ends with a list of sample error texts and one image.
    ''' </summary>
    Friend Sub ErrorsArticle(ByRef sBodyText As String)
        InsertHelpH1("Error Messages", sBodyText)
        InsertHelpRow("While we know error messages can be very frustrating, they are helpful to us in solving technical issues with our software.  " _
            & "If you receive an error similar to the ones listed below, follow these steps to help us solve the problem for you.", sBodyText)
        InsertHelpRow("To obtain technical support for program issues or error messages, you can create and email a support ticket directly from the program.  " _
            & "By creating a support ticket, you can send us necessary information including error messages, measurements, and style summaries " _
            & "that will help us to help you quickly.", sBodyText)
        ' The note text begins with a leading space, which is passed through unchanged.
        InsertHelpNoteHTML(" We typically respond to email within 24 hours.  <span class=""txt-dkbluebold"">If you do not hear from us after 48 hours</span>, " _
            & "it is likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.", sBodyText)
        ' A second note carries a red bold warning and is followed by a divider that ends the
        ' introductory part.
        InsertHelpNoteHTML("<span class=""txt-dkredbold"">DO NOT UNINSTALL YOUR PROGRAM UNTIL YOU HAVE CONTACTED US.</span>", sBodyText)
        InsertHelpImageDivider(sBodyText)

        ' An H2 heading is followed immediately by an H3 heading, so the online steps form a
        ' subsection of the support-ticket section.
        InsertHelpH2("Sending a Support Ticket", sBodyText)
        InsertHelpH3("Internet Connection", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If your computer Is connected to the internet, choose <span class=""txt-dkbluebold"">SUPPORT TICKET</span> On the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make sure your name, telephone, And email address are correct.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter a detailed description Of the support issue.", sBodyText)
        ' This is the last item of the online list. The list is closed right after it so that the
        ' screenshots that follow sit outside the list.
        AppendBulletItemHTMLArrow(GetArrowColor, "The program will automatically attach a file called Error.txt To an email message And send it directly To us.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots follow the online steps, and each is followed by a divider. The second
        ' divider separates them from the offline subsection.
        sImageName = sImagePath & "articles\general\SupportTicket1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Access Support Ticket On Help Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "articles\general\SupportTicket2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Support Ticket")
        InsertHelpImageDivider(sBodyText)

        ' The offline subsection uses an H3 heading, a lead-in row and a five-item list, followed
        ' by a note about web mail.
        InsertHelpH3("NO Internet Connection", sBodyText)
        InsertHelpRow("If you Do Not have an internet connection Or receive an Error message When trying To send the email, follow the steps below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To find the Error.txt file, choose <span class=""txt-dkbluebold"">FOLDER</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Scroll down until you see a file called <span class=""txt-dkbluebold"">ERROR.TXT</span>.  You may not see the .TXT if your file extensions are hidden.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Launch your email program And create an email in your email program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Either attach the error.txt file Or open the file And copy And paste the contents into the body of the email.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Send the email to <span class=""txt-dkgreenbold"">support@brivomex.com</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The note is placed after the list is closed, so it renders outside the list.
        InsertHelpNoteHTML(" If you use a web-based email such as GMAIL Or Yahoo you will need to send the email manually to support@brivomex.com.", sBodyText)

        ' One screenshot of the error files is followed by a divider before the Common Error
        ' Messages H2 heading.
        sImageName = sImagePath & "articles\general\errorfiles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Error Files in Program Folder")
        InsertHelpImageDivider(sBodyText)

        ' Each sample error is a bullet item that starts with a blue bold "Error" label and then
        ' gives the message text verbatim.
        InsertHelpH2("Common Error Messages", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Object reference not set to an instance of an object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: There was an error parsing the query. [ Token line number = 1,Token line offset = 192,Token in <span class=""txt-dkbluebold"">Error</span> = s ]", sBodyText)
        ' The doubled quote inside this literal yields one quote character, so the rendered text
        ' reads: Conversion from string " to type 'Double' is not valid.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Conversion from string "" to type 'Double' is not valid.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Specified argument was out of the range of valid values.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Index was outside the bounds of the array.", sBodyText)
        ' Backslashes in VB string literals are not escape characters, so the sample path appears
        ' exactly as written.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Access to the path 'C:\XXXXX' is denied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Collection was modified; enumeration operation may not execute.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Cannot access a disposed object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Unable to cast object of type 'System.DBNull' to type 'System.Byte[]'.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The article ends with this image and no trailing divider, as the upgrade and email
        ' articles do.
        sImageName = sImagePath & "articles\general\errormsg.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Error Messages")
    End Sub

    ''' <summary>
    ''' FAQ article: a series of question-and-answer blocks. Each question is a blue bold paragraph
    ''' row, and its answer is a bullet list opened and closed with the shared column span.
    ''' </summary>
    Friend Sub FAQArticle(ByRef sBodyText As String)
        InsertHelpH1("Frequently Asked Questions", sBodyText)

        ' The question is added as a row with inline styling, not as a heading, so it sits at the
        ' same level as body paragraphs.
        InsertHelpRow("<span class=""txt-dkbluebold"">What is the best way to achieve great fit?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The BEST way to achieve great fit is to take your body measurements as accurately as possible and sew the recommended fitting garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "DO NOT agonize over the measurements.  The body measurements are only a place to start.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make the recommended fit garments using the best set of measurements you can take and the program's default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After making your fit garment, contact our free technical support center and we will be happy to assist you in refining the fit.  We are really really good at it!", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measuring and Fit Support on the Help Center screen for instructions on obtaining assistance with fitting issues", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The second block follows the same pattern of one question row and one bracketed
        ' three-item list.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my own measurements?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "While we recommend that you have a buddy take your measurements, it is possible to take them yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs use body measurements that are mostly easy to take by yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs also ship with illustrated instructions, movies, and free technical support to assist you in the measuring process.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The answer's first bullet is wrapped in a bold span so that the yes answer stands out
        ' from the follow-up instruction.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I sell patterns created in Cameo?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Yes, Cameo is license for you to sell unique patterns that you create in the Cameo software.</span>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the End User License Agreement (EULA) for additional details. Click on EULA on the Help Center toolbar.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This block adds a second plain row between the question and its list, introducing the
        ' steps.
        InsertHelpRow("<span class=""txt-dkbluebold"">Where is my product key?</span>", sBodyText)
        InsertHelpRow("To find your product key, follow the steps below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sign into your account in our webstore.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on Orders to view all of your completed orders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the order containing the software program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Product Key will be displayed in the order detail section.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The question row and its three-item list follow the same row-then-list order as the
        ' earlier blocks.
        InsertHelpRow("<span class=""txt-dkbluebold"">What is CAD?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "CAD stands for computer-aided design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "It typically refers to programs such as AutoCAD that create vector or mathematically calculated lines and curves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Cameo Pattern Design module and Cameo Pattern Editor are CAD programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This two-item answer list follows the same open, append, close order as the other
        ' blocks.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I open patterns in other software programs?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns created in Cameo, Click and Sew, ePatterns, and Wild Things can only be opened in BrivoMex programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Cameo software can export to a standard AutoCAD DXF formatted file that may open in other programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I make doll patterns in Cameo?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our software programs are designed to create patterns for humans.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "They require measurements taken from human bodies with human proportions.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Wild Things Dolls program has been created specifically to work with a wide variety of dolls.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Visit our website at brivomex.com for details.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I create fashion illustrations and specification drawings?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can definitely create technical specification drawings (also called flats) with both Cameo and Cameo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs are not art programs though and so are not suited to creating fashion illustrations.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We recommend programs such as Adobe Illustrator or CorelDraw for fashion illustration.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' A one-item answer is still wrapped in its own Create and End calls, so it renders with
        ' the same list styling as longer answers.
        InsertHelpRow("<span class=""txt-dkbluebold"">Do you have a 3-D or virtual model?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "No, we do not offer a 3-D or virtual model.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I scan in pictures and make patterns?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Photographs of actual patterns can be scanned and imported them into BrivoMex programs and traced and edited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns traced into the Cameo Pattern Design can be resized in the Cameo Made to Fit module.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Photographs of garments cannot be scanned and turned into patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The first bullet here is a long single string rather than a continued one. It is still
        ' one item.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use a digitizing or graphics tablet?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We do not provide support for digitizing tablets.  You may be able import patterns digitized in other software programs into Cameo if the program can export to an Auto CAD DXF formatted file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns saved in the DXF format can be imported into our Cameo program and edited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Graphics tablets and pen stylus can be used as input devices but we do not recommend them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A two-button mouse is easier to use in our software programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The tractor-feed answer is another single-item list, bracketed like the others.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use tractor feed paper?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, if your printer or plotter has a Windows driver and supports tractor feed paper.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This block and the next end with the same two article references. Each block has its own
        ' copies of the Append calls, so changing one does not change the other.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my patterns to a printing service and plot them?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, you would need to print your patterns to a PDF file that can be opened by the printing service.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I print patterns for use with a projector?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, you would need to print your patterns to a PDF file that can be opened by your projector's software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two bullets explain why no yardage figures are given and point to the calculator.
        InsertHelpRow("<span class=""txt-dkbluebold"">Are there fabric yardage requirements?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our patterns are completely custom sizable. Since garment length and ease will vary greatly, we cannot provide estimated yardage requirements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our software programs ship with a yardage calculator that can easily determine the amount of fabric for any style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do you have step by step sewing instructions in Cameo?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "No, Cameo does not generate sewing instructions.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can purchase our Stitch Kitty software that can generate sewing guide sheets for your unique creations.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This two-item answer contrasts when a connection is and is not required.
        InsertHelpRow("<span class=""txt-dkbluebold"">Do I need an active internet connection?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "An active internet connection is required for downloading or updating your software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "An active internet connections is NOT required for using your software.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This is the last block. Its list is closed at the end of the sub, so the article ends
        ' with a complete list and no image or divider.
        InsertHelpRow("<span class=""txt-dkbluebold"">Do you take requests for new styles?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, we do.  We <span class=""txt-dkbluebold"">LOVE</span> to hear from our customers and want to know what you want to sew.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A forum is available in our Community Forums for posting wishes and dreams for new styles.", sBodyText)
        EndBulletListRowHTML(sBodyText)
    End Sub

End Module
