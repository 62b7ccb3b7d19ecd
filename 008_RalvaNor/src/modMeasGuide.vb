''' <summary>
''' Builds the HTML body of four help articles on taking body measurements and making fit garments.
''' Each Friend Sub receives the caller's text ByRef and runs a fixed sequence of calls for
''' headings, paragraphs, bullet lists, notes, images and dividers, so the order of the calls is the
''' order of the content. Image file paths come from two read-only folder prefixes, built from
''' gsSystemPath when the module is first used. A shared private field holds each image path just
''' before it is placed. Only GuideMeasuresArticle varies its output, leaving out its closing
''' Optional Data section when gbPrintDoc is set.
''' </summary>
Friend Module modMeasGuide

    ''' <summary>
    ''' Module fields are initialized once, when the module is first touched, so gsSystemPath must
    ''' already hold the program folder by then; later changes to gsSystemPath are not seen here.
    ''' Example: with gsSystemPath = "C:\App" this becomes "C:\App\Help\Images\", and the trailing
    ''' backslash lets callers append a relative name such as "Misc\FinallyItFits.png" directly.
    ''' </summary>
    ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' This is the same prefix as sImagePath with "Articles\" added. So sImageSubPath &amp; "X" and
    ''' sImagePath &amp; "Articles\X" name the same file, and both forms are used below. With
    ''' gsSystemPath = "C:\App" it is "C:\App\Help\Images\Articles\".
    ''' </summary>
    ReadOnly sImageSubPath As String = gsSystemPath & "\Help\Images\Articles\"
    ''' <summary>
    ''' Scratch holder shared by all four methods. Each method assigns it immediately before the
    ''' PlaceArticleImageBelow call that reads it, so its value between calls carries no meaning and
    ''' no method depends on what another left in it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' The single value passed to every CreateBulletListRowHTML call in this module. Changing it
    ''' changes every bullet list in all four articles at once. It is kept as a string because that
    ''' is the form the list helper is given here.
    ''' </summary>
    ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Produces the overview article. It starts with an H1 and three intro rows, then an image and
    ''' a divider, then a Table of Contents heading and a "Get Fit" section with a warning list.
    ''' Nine numbered steps follow. Each step is a divider, an H4 and one bullet list, and the
    ''' article ends with a divider. The method never assigns sBodyText itself, so whatever the
    ''' caller passes in is left to the helpers to extend.
    ''' </summary>
    Friend Sub MeasGuideIntro(ByRef sBodyText As String)

        ' The first call, so this heading leads the article after any text the caller already put
        ' in sBodyText.
        Call InsertHelpH1("Measurements and Fit Garments", sBodyText)

        Call InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements must first be taken.", sBodyText)
        Call InsertHelpRow("Review the guides below for illustrated instructions on how to mark the body and take your measurements.", sBodyText)
        ' The doubled quotes are Visual Basic's escape for one quote character, so the fragment
        ' carries class="txt-dkbluebold" as a literal HTML attribute. The same escaping appears in
        ' every styled string in this module.
        Call InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements.  The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)

        ' fit garments image
        sImageName = sImagePath & "Misc\FinallyItFits.png"
        ' The image comes after the three intro rows and before the first divider. With the
        ' example prefix above, the resolved file is "C:\App\Help\Images\Misc\FinallyItFits.png".
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' This divider separates the intro image from the headings that follow. Every later
        ' section in this method also opens with its own divider call.
        Call InsertHelpImageDivider(sBodyText)

        ' table of contents
        Call InsertHelpH1("Table of Contents", sBodyText)


        Call InsertHelpH1("Get Fit with Cameo", sBodyText)
        ' These three rows are plain paragraphs placed before any list opens, so they sit outside
        ' the warning list that follows.
        Call InsertHelpRow("This document will walk you through the process of taking and saving your body measurements and creating your fit garments to test your measurements.", sBodyText)
        Call InsertHelpRow("If you are upgrading from Cameo v6 Or v7, review Upgrading Your Program on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab for details on how to import your charts, defaults, And styles from your previous program.", sBodyText)
        Call InsertHelpRow("We strongly recommend that you run the Upgrade Wizard found on the Program Settings screen before adding any New charts Or styles to Cameo v8.", sBodyText)


        ' Opens the warning list. The same pattern holds for every list in this module: Create,
        ' then only AppendBulletItemHTMLArrow calls, then EndBulletListRowHTML before any heading,
        ' note, image or divider. Keeping each pair intact matters because the list row is built
        ' across separate calls.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each bullet rather than read once into a local, so
        ' each item gets whatever it returns at the time of that call.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "You absolutely <span class=""txt-dkredbold"">MUST</span> take measurements from a real person.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "We cannot provide fit support for generic or standard measurement charts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "You absolutely <span class=""txt-dkredbold"">MUST</span> make the fit garments as described below.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The fitting garments are the baseline we use to help you adjust your measurements and design and fit settings. We CANNOT provide fitting assistance without the fit garments drafted to your body measurements.", sBodyText)
        ' Here the whole bullet text is wrapped in one span, so the entire item takes the gray
        ' bold style, not just a phrase within it.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkgraybold"">If you are unwilling or unable to take body measurements and make the fit garments, we highly recommend you return the program. It cannot work for you otherwise.</span>", sBodyText)
        ' Closes the warning list before the Step 1 divider. Moving a bullet below this line would
        ' place it outside the list.
        Call EndBulletListRowHTML(sBodyText)

        ' step 1
        Call InsertHelpImageDivider(sBodyText)
        ' Step numbers are literal text in each H4 call, not computed. Inserting or removing a
        ' step means renumbering every later "Step n" string by hand, through "Step 9".
        Call InsertHelpH4("Step 1", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Launch Cameo from the desktop icon and choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the left side menu of the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Take a reasonable set of required body measurements and save the measurement chart. While we do recommend that you have someone help you take your measurements, it is possible to take them by yourself.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Watch each measuring movie to help in marking the required body locations and taking each measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">TAKING MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' The note is added after the list is closed, so it stands as its own block under Step 1
        ' rather than as a bullet item.
        Call InsertHelpNoteHTML("Make sure to set the Display Units to Inches or Centimeters on the Settings screen BEFORE saving any measurement charts.", sBodyText)

        ' step 2
        Call InsertHelpImageDivider(sBodyText)
        ' Steps 2 through 9 repeat the Step 1 shape: divider, H4, one opened-filled-closed list.
        ' Only Step 1 adds a note after its list.
        Call InsertHelpH4("Step 2", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "After saving your measurement chart, press <span class=""txt-dkgreenbold"">DONE</span> on the Measurements screen toolbar to return to the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left side panel and draft and save the fit garment patterns for your program.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "We recommend that you draft the fit garments with our default settings. It is much easier to determine changes to settings and measurements once you have tried on your fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 3
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 3", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 3 has three bullets and no image or note; the next divider call starts Step 4.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Print the fit garment patterns and their guide sheets.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review the guide sheets for your fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PRINTING PATTERNS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 4
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 4", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 4's last bullet repeats Step 2's reference to the same Get Fit articles; each is a
        ' separate literal, so changing one leaves the other as it is.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Mark and sew the fit garments, as instructed.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 5
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 5", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 5's list holds three bullets, each added with its own GetArrowColor call like every
        ' other item.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Try on each fit garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Evaluate the fit of each fit garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">SOLVING FIT ISSUES</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 6
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 6", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 6 has the longest list in this method, six bullets between one Create and one End.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If you need assistance with fitting your fit garments, send us the summary for the fit garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The summary will include your body measurements and settings used to draft the fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Include a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo of you in your fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">EMAILING SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on opening your saved styles and sending us the summary.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 7
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 7", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 7 holds two bullets; like every step it is opened and closed around its own items.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Keep your fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "They can be measured to aid in determining your preferences for dress length, pant inseam length, sleeve length, and other program settings.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 8
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 8", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Step 8's list has three bullets; its last two point to separate Help Center tabs through
        ' styled spans.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Make and save your default settings for each garment type.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review articles found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on <span class=""txt-dkbluebold"">SETTING FIT AND DESIGN DEFAULTS</span>.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review the <span class=""txt-dkbluebold"">FIT AND DESIGN SETTINGS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span> tab for details on each design and fit setting and how it affects styled patterns.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' step 9
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH4("Step 9", sBodyText)
        ' Even the single-bullet Step 9 opens and closes a full list, so every step follows the
        ' same list structure.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Start designing your own custom fit wardrobe!</span>", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' divider
        Call InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Produces the support article in two H2 sections, Take Photos and Send Summary, and ends with
    ''' two images separated by a divider. sSubPath is local and only feeds the first image path;
    ''' the later images are built from sImagePath instead.
    ''' </summary>
    Friend Sub GetFitSupportGuide(ByRef sBodyText As String)

        ' This has no trailing backslash, so the file name appended below must begin with one.
        ' sImageSubPath & sSubPath & "\Photos.png" gives
        ' "...\Help\Images\Articles\DraftFitGarments\PMB\Photos.png".
        Dim sSubPath As String = "DraftFitGarments\PMB"

        Call InsertHelpH1("Measuring and Fit Support", sBodyText)
        ' A plain paragraph directly under the H1, before the first H2, so it introduces both
        ' sections.
        Call InsertHelpRow("Northwind Patterns provides free assistance for measuring and fit issues.  To obtain support for measuring and fit issues, please complete the following steps:", sBodyText)

        ' 1. Take photos
        Call InsertHelpH2("Take Photos", sBodyText)
        ' The first section's list of six bullets is closed before its screenshot is placed.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Open your measurement chart on the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkgreenbold"">PHOTOS</span> tab, add your three fit garment photos, and press <span class=""txt-dkgreenbold"">DONE</span>.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Built from the module field, the local sSubPath and a literal, in that order. With
        ' gsSystemPath = "C:\App" this is
        ' "C:\App\Help\Images\Articles\DraftFitGarments\PMB\Photos.png".
        sImageName = sImageSubPath & sSubPath & "\Photos.png"
        ' Unlike the intro image in MeasGuideIntro, this call passes caption text, here "Fit
        ' Garment Photos".
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

        ' 2. Send Summary
        Call InsertHelpImageDivider(sBodyText)
        ' A divider comes before the second H2 so the photo image stays with the first section.
        Call InsertHelpH2("Send Summary", sBodyText)
        ' This list runs to seven bullets and is closed before the note that follows.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Open the style summary for your fit garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkgreenbold"">EMAIL</span> button on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Include a description of any fitting issues and questions you have and attach the Style Summary and send it to us.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If using a web-based email program such as AOL or Yahoo, launch your email program and draft an email to support@northwindpatterns.example", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Attach the Style Summary and the three photos of you in your fit garments and send them to us.  Your style summary can be found in the folder where your program resides in the Summaries folder as shown below.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">We typically respond within one business day.</span>  If you do not hear from us within 48 hours, we likely did not receive your email.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' The note follows the closed list, so it renders after all seven bullets and before the
        ' folder image.
        Call InsertHelpNoteHTML("<strong>Please check your spam or junk mail folders for email from northwindpatterns.example.</strong>", sBodyText)
        ' Uses sImagePath without the Articles folder. This resolves to
        ' "...\Help\Images\SysMgr\FoldersSummaries.png", a different branch from the first image
        ' in this method.
        sImageName = sImagePath & "SysMgr\FoldersSummaries.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Style Summaries Folder")

        ' Separates the folder screenshot from the send-summary screenshot. Without it, the two
        ' images would follow each other with nothing between them.
        Call InsertHelpImageDivider(sBodyText)
        ' sImagePath & "Articles\DraftFitGarments\SendSummary.png" names the same file that
        ' sImageSubPath & "DraftFitGarments\SendSummary.png" would give, because sImageSubPath
        ' already ends in "Articles\".
        sImageName = sImagePath & "Articles\DraftFitGarments\SendSummary.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Send Style Summary")

    End Sub

    ''' <summary>
    ''' Produces the introduction to measuring. It starts with a Table of Contents heading and an
    ''' intro H1 with a row, a list, three notes and an image. Then an H2 section follows, made of
    ''' three paragraph-and-image pairs separated by dividers. Unlike the other methods, it adds no
    ''' divider before its first heading.
    ''' </summary>
    Friend Sub MeasuresIntroGuide(ByRef sBodyText As String)

        ' table of contents
        Call InsertHelpH1("Table of Contents", sBodyText)

        ' Introduction to Measurements
        Call InsertHelpH1("Introduction to Measurements", sBodyText)
        ' The single intro paragraph comes before the list opens, so it is not a bullet.
        Call InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements <span class=""txt-dkredbold"">MUST</span> first be taken.", sBodyText)
        ' The list holds four bullets and is closed before the notes; the notes are separate
        ' blocks, not list items.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Measurements <span class=""txt-dkredbold"">MUST</span> be taken according to our instructions for the program to work properly.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "While we do not recommend it, if you have no one to assist you, it is possible to take the required measurements yourself.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Follow the instructions carefully in the <span class=""txt-dkbluebold"">MARKING THE BODY</span> article.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "To take accurate body measurements and mark the body properly, measurements <span class=""txt-dkredbold"">MUST</span> be taken while wearing the proper undergarments.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Three consecutive note calls produce three separate note blocks in this order. Merging
        ' them would mean joining the strings into one call.
        Call InsertHelpNoteHTML("You <span class=""txt-dkredbold"">MUST</span> take body measurements from <span class=""txt-dkbluebold"">REAL</span> people.  The program CANNOT draft patterns for standard or generic measurement charts. These measurements are not taken in the way the program requires.", sBodyText)
        Call InsertHelpNoteHTML("We CANNOT help you with fitting if you do not take measurements from real people.", sBodyText)
        Call InsertHelpNoteHTML("Double check your measuring tape against a wooden or metal yardstick.  Tape measures can stretch out of shape over time and become inaccurate.", sBodyText)
        ' real people image
        sImageName = sImageSubPath & "Measurements\MeasPerson.png"
        ' Image paths in this method all start from sImageSubPath, so they resolve under
        ' "...\Help\Images\Articles\Measurements\".
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measure a real person")

        ' MEASURING INSTRUCTIONS AND VIDEOS
        Call InsertHelpImageDivider(sBodyText)
        ' An H2, so this section nests under the "Introduction to Measurements" H1 rather than
        ' starting a new top-level part.
        Call InsertHelpH2("Measuring Instructions and Videos", sBodyText)
        Call InsertHelpRow("Illustrated instructions for taking each of the required measurements can be found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        ' instruction SCREENSHOT
        sImageName = sImageSubPath & "Measurements\MeasTaking.png"
        ' Gives "...\Help\Images\Articles\Measurements\MeasTaking.png" and pairs with the row just
        ' above it.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Instructions")
        ' Divider between the instruction screenshot and the PDF guide paragraph; each
        ' paragraph-and-image pair in this section is separated this way.
        Call InsertHelpImageDivider(sBodyText)
        ' The paragraph comes before its image, as in each pair in this section.
        Call InsertHelpRow("The <span class=""txt-dkbluebold"">MEASUREMENTS AND FIT GUIDE</span> in PDF format can be found on the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.  This guide can be printed in Adobe Reader, if desired.", sBodyText)
        ' help center help buttons image
        sImageName = sImageSubPath & "Measurements\HelpGuide.png"
        ' Resolves to "...\Help\Images\Articles\Measurements\HelpGuide.png".
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Guide in PDF Format")
        ' The last divider in this method; the videos pair that follows ends the article with an
        ' image, not a divider.
        Call InsertHelpImageDivider(sBodyText)
        ' A long paragraph with several styled spans; it is one InsertHelpRow call, so it forms
        ' one row.
        Call InsertHelpRow("To access <span class=""txt-dkbluebold"">VIDEOS</span> illustrating each measurement and how it is taken as well as marking the body and locating the waistline, click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen go to the <span class=""txt-dkbluebold"">VIDEOS</span> tab on the <span class=""txt-dkbluebold"">HELP CENTER</span> screen. Select the desired video from the list to play.", sBodyText)
        ' measuring videos image
        sImageName = sImageSubPath & "Measurements\pmvideos.png"
        ' The file name is lowercase here while others in the same folder use mixed case; the
        ' literal is passed as written.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Videos")

    End Sub

    ''' <summary>
    ''' Produces the full measuring article. An intro list and paragraphs with an overview image
    ''' come first. Then an H2 "Measurements" holds one H3 block per measurement, each block a list,
    ''' an image and a divider. An H2 "Women Only" follows with bust and bra cup blocks, then an H2
    ''' for optional bra measurements. An optional-data section is added only when gbPrintDoc is
    ''' False.
    ''' </summary>
    Friend Sub GuideMeasuresArticle(ByRef sBodyText As String)

        ' Taking Measurements
        Call InsertHelpH1("Taking Measurements", sBodyText)

        ' Introduction paragraph
        Call InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.", sBodyText)

        ' The intro list has six bullets and closes before the three stand-alone paragraphs below.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Make sure to wear proper undergarments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab .", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Three InsertHelpRow calls follow the list, so each renders as its own paragraph after
        ' it.
        Call InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)

        Call InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)

        Call InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)
        ' required measurements image
        sImageName = sImageSubPath & "Measurements\BLBMeasures.png"
        ' Resolves to "...\Help\Images\Articles\Measurements\BLBMeasures.png"; the per-measurement
        ' images below use a different folder.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        ' This divider closes the introduction before the H2 that starts the measurement blocks.
        Call InsertHelpImageDivider(sBodyText)

        ' Every H3 from here until the "Women Only" H2 nests under this heading.
        Call InsertHelpH2("Measurements", sBodyText)

        ' Each measurement block has the same shape: H3, opened list of bullets, closed list,
        ' image captioned with the measurement name, then a divider. Adding a measurement means
        ' copying all of these calls in order.
        Call InsertHelpH3("Chest Circumference", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' sImagePath rather than sImageSubPath, so this is
        ' "...\Help\Images\Measurements\MeasAll\Chest.png". That is not under Articles, unlike the
        ' overview image just above.
        sImageName = sImagePath & "Measurements\MeasAll\Chest.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Center Back Length", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Be sure to hold the head erect when taking this measurement.  Bending the head forward will increase the measurement artificially.", sBodyText)
        ' The inch and centimetre figures in this prose are fixed text, not converted from any
        ' setting. 1.5 in × 2.54 = 3.81 cm, shown rounded as 4 cm, so an edit to one unit needs a
        ' matching edit to the other.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The back neckline depth setting will change this measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Each MeasAll image follows its block's list and is captioned with the same name as the
        ' block's H3.
        sImageName = sImagePath & "Measurements\MeasAll\Cb.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Back Shoulder Width", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        ' Both unit pairs are literals: 0.5 in × 2.54 = 1.27 cm, written as 1.25 cm, and 2 in ×
        ' 2.54 = 5.08 cm, written as 5 cm.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        ' A single long bullet; it stays one item because it is one Append call, not two.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\BWidth.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Back Shoulder Slope", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
        ' 1 in × 2.54 = 2.54 cm, written as 2.5 cm; 1.5 in, written as 4 cm, follows the rounding
        ' used in the Center Back block.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\BSlope.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Neck Circumference", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        ' 13 in × 2.54 = 33.02 cm, written as 33 cm.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\Neck.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Waist Circumference", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        ' The waist block has the longest list in this part, eight bullets between one Create and
        ' one End.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Lowercase "waist.png" and "hip.png" are passed exactly as written, as with every file
        ' name in this module.
        sImageName = sImagePath & "Measurements\MeasAll\waist.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Hip Circumference", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        ' This bullet is prose describing drafting; nothing in this module computes the larger of
        ' the three circumferences.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\hip.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Crotch Length", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        ' The crotch length block has three bullets, closed before its image.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\CrotchLength.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Shoulder to Wrist", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        ' A two-bullet list, closed before the image as in every block.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\ShWrist.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Bicep Circumference", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        ' The bicep block's list holds four bullets before its image.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\Bicep.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Height", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        ' The text is a literal, so the capitalized "Is" and "And" appear in the rendered article
        ' exactly as typed.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Height Is also used to set some of the initial default settings And the upper And lower limits in some drop-down boxes.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\MeasAll\Height.png"
        ' The last MeasAll image; the divider after it ends the "Measurements" section.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Height")

        Call InsertHelpImageDivider(sBodyText)

        ' An H2 at the same level as "Measurements", so the H3 blocks after it nest here instead.
        Call InsertHelpH2("Women Only", sBodyText)

        Call InsertHelpH3("Bust Depth", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bust Depth is taken from the shoulder at the neck intersection to the apex of the bust.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement determines where the vertical position of the darts points is located.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Women-only images come from the "Measurements\women\" folder under sImagePath, e.g.
        ' "...\Help\Images\Measurements\women\BustDepth.png".
        sImageName = sImagePath & "Measurements\women\BustDepth.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Depth")

        Call InsertHelpImageDivider(sBodyText)

        ' The bust point block mirrors bust depth: H3, two bullets, image, divider.
        Call InsertHelpH3("Bust Point", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bust Point is taken from bust apex to bust apex.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement determines where the horizontal position of the dart points is located.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BustPT.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point to Bust Point")

        Call InsertHelpImageDivider(sBodyText)

        ' bra cup size
        Call InsertHelpH3("Bra Cup Size", sBodyText)
        ' The Bra Cup Size block has no image of its own. Its list is followed by an H4 sub-block,
        ' and that sub-block carries the two images.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        ' 3/8 in = 0.375 in, × 2.54 = 0.95 cm, written as 1 cm.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' An H4, so Underbust nests under the Bra Cup Size H3 rather than starting a new
        ' measurement block.
        Call InsertHelpH4("Underbust Measurement", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        ' The first of two images placed back to back with no divider between them.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")

        ' Switches back to sImageSubPath, so the chart resolves to
        ' "...\Help\Images\Articles\Measurements\bracupsizechart.png", not the women folder used
        ' just above.
        sImageName = sImageSubPath & "Measurements\bracupsizechart.png"
        ' Only after both images does a divider follow, so the underbust photo and the chart read
        ' as one group.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")

        ' This divider ends the Women Only section before the optional bra measurements H2.
        Call InsertHelpImageDivider(sBodyText)

        ' optional bra measurements
        Call InsertHelpH2("Optional Bra Measurements", sBodyText)
        ' Three stand-alone rows introduce the section before the first H3; none of them is inside
        ' a list.
        Call InsertHelpRow("The following measurements are optional measurements for drafting bras.", sBodyText)
        Call InsertHelpRow("We highly recommend that you take the required measurements and calculate the optional bra measurements to create your first bra fit garment.", sBodyText)
        Call InsertHelpRow("After trying on your fit garment, adjust the measurements as needed. If you find that you need a more refined fit, enter one or more of the optional measurements.", sBodyText)

        ' Each optional bra block repeats the shape H3, two or three bullets, image, divider, with
        ' images from the women folder.
        Call InsertHelpH3("Bra Bust Circumferences (Optional)", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bra Bust Circumference is taken around the fullest part of the bust following the contours of the breasts and parallel to the floor.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement should be taken while wearing your best fitting bra.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BraBust.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Circumference")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Bra Bust Point (Optional)", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The bra bust point block holds two bullets and a women-folder image.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bra Bust Point is taken from the center front at the breast bone over the curve of the breast to the nipple.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement should be taken while wearing your best fitting bra.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BraBustPt.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Point")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Bust Mound (Optional)", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust mound has two bullets; like the others it is closed before its image.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bust Mound is taken from the breastbone at center front (between the breasts) around the fullest part of the breast and across the nipple to the side of the body where the breast flesh ends.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BustMound.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Mound")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Bust Curve (Optional)", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust curve is the only optional block with three bullets.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bust Curve is taken from the center front at the breast bone around and under the breast to sideseam.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement can be the measurement of the desired underwire.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement should be taken without a bra on.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BustCurve.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Curve")

        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Bust Radius (Optional)", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The last optional bra block; the divider after its image is emitted before the
        ' gbPrintDoc test.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Bust Radius is taken from the ribcage directly under the breast over the bust mound to the apex of the breast.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "Measurements\women\BustRadius.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Radius")

        ' This divider runs whether or not gbPrintDoc is set, so the article ends with a divider
        ' in both cases.
        Call InsertHelpImageDivider(sBodyText)

        ' OPTIONAL DATA
        If Not gbPrintDoc Then
            ' Reached only when gbPrintDoc is False. When it is True, the method ends after the
            ' divider above, and this H2, its rows, its list and its image are all left out.
            Call InsertHelpH2("Optional Data", sBodyText)

            ' Both rows come before the list opens, so they stand as paragraphs under the Optional
            ' Data H2.
            Call InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)

            Call InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            ' The list is opened and closed inside the If block, so the Create/End pairing holds
            ' whichever branch is taken.
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor, "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor, "There are several pre-set measurements that you can use as desired.", sBodyText)
            Call EndBulletListRowHTML(sBodyText)
            ' Resolves to "...\Help\Images\Measurements\OptionalMeasures.png". It is the last
            ' content this method can add, and only on the non-print branch.
            sImageName = sImagePath & "Measurements\OptionalMeasures.png"
            Call PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")


        End If

    End Sub


End Module
