''' <summary>
''' Builds the body text of several help pages. Each Friend Sub takes the caller's string by
''' reference and passes it, in a fixed order, to shared helpers for headings, text rows, notes,
''' bullet lists, images and image dividers, so reordering the calls reorders what those helpers
''' receive. Two pages introduce the fit garment and pattern library modules, two walk through
''' numbered steps, and one describes a library project whose opening and closing depend on the
''' global gbPrintDoc flag. Image paths join the module's read-only prefix, derived from
''' gsSystemPath, with a relative file name held in the shared scratch field sImageName. Every
''' bullet list is opened with sColSpan and closed before the next heading or image.
''' </summary>
Module modLibs

    ''' <summary>
    ''' Scratch field shared by all five methods; it holds only the most recent full image path.
    ''' Each use assigns it just before the PlaceArticleImageBelow call that reads it, so a value
    ''' left over from an earlier page never reaches a later one.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Evaluated once, when the module is first used, from whatever gsSystemPath holds at that
    ''' moment; later changes to gsSystemPath are not seen here. It ends with a backslash, so
    ''' relative names joined to it start without one: a system path P plus
    ''' "learning\fg\fgwomen.png" gives P\Help\Images\learning\fg\fgwomen.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span handed, as a string, to every CreateBulletListRowHTML call in this module, so
    ''' all lists here share one width and a change to this value reaches each of them at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Introduction page for the fit garments module: a heading, one text row, a five-item arrow
    ''' list, then four screenshots. The same four files with the same captions appear in the same
    ''' order in Step 3 of FGGetStarted; each page names its files separately, so a change to one
    ''' set does not reach the other.
    ''' </summary>
    Friend Sub FGIntro(ByRef sBodyText As String)

        InsertHelpH2("Introduction to Fit Garments", sBodyText)

        InsertHelpRow("The Cameo Fit Garments module drafts custom-sized " &
                      "or standard-sized Fit Garments patterns for men, " &
                      "women, and children.", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is called afresh for every item rather than once per list, so each item
        ' gets whatever colour that call returns.
        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "The Fit Garments modules ship free " &
                                  "with the Cameo Pattern Design module.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "These patterns can be used as basic " &
                                  "slopers or blocks for editing in " &
                                  "Pattern Design to create an unlimited " &
                                  "number of styles.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "The Fit Garments patterns can also be " &
                                  "used for testing the fit of customer " &
                                  "measurements. ", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "A wide variety of design and fit " &
                                  "settings let you customize the fit " &
                                  "of the patterns as needed.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "The technical drawings or flat sketches " &
                                  "shown on the Fit Garments screens can be " &
                                  "saved and edited in Pattern Design to " &
                                  "create new technical drawings.", sBodyText)
        ' Closes the list opened above. In this module every create has a matching end before the
        ' next image or heading, and added or moved items have to stay between such a pair.
        EndBulletListRowHTML(sBodyText)

        ' Reassigned right before each image call; the "learning\fg\" folder under the image
        ' prefix holds all four pictures of this page.
        sImageName = sImagePath & "learning\fg\fgwomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Fit Garments")
        ' A divider follows every image except the last on the page: here three dividers separate
        ' four images, and the settings picture ends the method with none.
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgmen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgchildren.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Settings")

    End Sub

    ''' <summary>
    ''' Introduction page for the pattern libraries: a heading, four text rows and a note, a
    ''' five-item list about availability and evaluation mode, then a sub-heading followed by one
    ''' single-item list per library, each with two screenshots. Five libraries are covered, giving
    ''' ten images and nine dividers.
    ''' </summary>
    Friend Sub PLIntro(ByRef sBodyText As String)

        InsertHelpH2("Introduction to the Pattern Libraries", sBodyText)

        ' The long sentence is built from literal pieces joined with &; the space between words at
        ' each join lives at the end of the earlier piece, so splitting or rejoining these lines
        ' has to keep it.
        InsertHelpRow("The Cameo Pattern Libraries for Women, Men, " &
                      "and Children automatically draft pattern components " &
                      "for day wear, formal wear, active wear, knits, " &
                      "swim wear, maternity wear, infant wear, sleep wear," &
                      "foundation garments, and historic patterns for main " &
                      "garments, outer garments, under garments, " &
                      "and accessories. ", sBodyText)

        InsertHelpRow("Each pattern set is complete with facings, " &
                      "collars, pockets, sleeves, cuffs, and plackets.", sBodyText)

        ' Doubled quotes are the Visual Basic escape for one quote character inside a literal, so
        ' the text shows the phrase in quotation marks.
        InsertHelpRow("These ""pattern makers in a box"" draft hundreds " &
                      "of pattern components ready to be edited in " &
                      "Pattern Design.", sBodyText)

        InsertHelpRow("Custom-sized or standard measurements can be used " &
                      "to draft the patterns.  Patterns drafted in the " &
                      "libraries can be printed with seam allowances " &
                      "ready to sew and test fit styles.", sBodyText)

        ' The only note on this page; it sits between the last text row and the first list.
        InsertHelpNoteHTML("Pattern making skills are required to edit patterns.", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "All Cameo Pattern Libraries have " &
                                  "been included in the installation " &
                                  "of your Cameo software. ", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "The Libraries can be accessed from " &
                                  "Cameo Home screen.", sBodyText)

        ' These items describe purchase and evaluation behaviour in words only; nothing in this
        ' method checks whether a library was bought.
        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Purchased libraries will be activated " &
                                  "and can save and print patterns.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Libraries that have not been purchased " &
                                  "will run in evaluation mode so that you " &
                                  "can view all of the available styles.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Printing and saving are disabled in " &
                                  "evaluation mode.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' The heading introduces the library list, but the list is split into five one-item lists
        ' so that each library's two screenshots follow its own entry; in this module a list is
        ' always closed before an image is placed.
        InsertHelpH3("Cameo Pattern Libraries include: ", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Women's Day Wear Library - patterns for " &
                                  "day, casual, formal, maternity, and " &
                                  "business wear", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Each library uses a pair in the same order: a home-screen picture from the HomeScreens
        ' folder, then a screen from learning\pl.
        sImageName = sImagePath & "HomeScreens\VELROVEXHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Daywear Library Home")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLVelrovex.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Daywear Library")
        InsertHelpImageDivider(sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Women's Knit Wear Library - patterns for " &
                                  "tops, dresses, pants, skirts, and jumpsuits " &
                                  "specially created for knit fabrics", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Same two-image pattern as the day wear entry; this entry opened and closed its own list
        ' before these images.
        sImageName = sImagePath & "HomeScreens\FENTEVEXHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Knit Wear Library Home")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLFentevex.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Knit Wear Library")
        InsertHelpImageDivider(sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Women's Body Wear Library - patterns for " &
                                  "active wear, swim wear, lingerie, and " &
                                  "foundation garments", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "HomeScreens\BLBHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Body Wear Library Home")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLBlb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Body Wear Library")
        InsertHelpImageDivider(sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Men's Wear Library - patterns for " &
                                  "day, casual, business, " &
                                  "and formal wear", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "HomeScreens\CYVERAHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Wear Library Home")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLCyvera.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Wear Library")
        InsertHelpImageDivider(sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
                                  "Children and Infants Library - patterns for " &
                                  "day, casual, formal, sleep, swim, " &
                                  "and active wear, and accessories", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "HomeScreens\PLCLBHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Wear Library Home")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLVelsania.png"
        ' Last image of the page, so no divider follows it; another library added after this entry
        ' would need a divider here first.
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Wear Library")

    End Sub

    ''' <summary>
    ''' Seven-step walkthrough for the fit garments module. Each step is an H3 heading, one arrow
    ''' list, then screenshots each followed by a divider. Steps carry 3, 1, 4, 3, 1, 1 and 1
    ''' images, fourteen in all, with thirteen dividers because only the final image, after Step 7,
    ''' has none.
    ''' </summary>
    Friend Sub FGGetStarted(ByRef sBodyText As String)

        InsertHelpH2("Learning Fit Garments", sBodyText)

        'STEP 1
        InsertHelpH3("Step 1", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The text arguments are indented differently from the other methods, but the call shape
        ' is the same: colour first, text second, body string last.
        AppendBulletItemHTMLArrow(GetArrowColor(),
        "Launch Cameo from the desktop icon and choose Fit Garments " &
        "on the Cameo Home screen under Pattern Libraries.",
        sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
        "Take a reasonable set of required body measurements from " &
        "yourself, your customer, fit model, or dress form.",
        sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
        "Watch each measuring video to help in marking the required " &
        "body locations and taking each measurement.",
        sBodyText)

        ' Sentences inside the literal are separated by two spaces, as in the other multi-sentence
        ' texts of this module.
        AppendBulletItemHTMLArrow(GetArrowColor(),
        "Review Taking Measurements in the Measuring Guide.  " &
        "To access the Measuring Guide, choose Program Help on " &
        "any screen.  Choose Measuring Guide on the Help screen " &
        "toolbar.  The guide will open in PDF format in " &
        "Adobe Reader.",
        sBodyText)

        ' Closes Step 1's list; its three pictures follow, each with a divider, because the Step 2
        ' heading comes after them.
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\intro\CameoHomeFG.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments on Cameo Home Screen")
        InsertHelpImageDivider(sBodyText)

        ' The folder is spelled in lower case here while PLIntro and PLSteps write "HomeScreens";
        ' the two spellings name one folder only on a file system that ignores case, as Windows
        ' does by default.
        sImageName = sImagePath & "homescreens\fghome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Home Screen")
        InsertHelpImageDivider(sBodyText)

        ' The same help guides picture appears in PLSteps Step 1 and, spelled in lower case and
        ' joined from gsSystemPath directly, in PLProject1.
        sImageName = sImagePath & "learning\intro\HelpGuides.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Help Guides")
        InsertHelpImageDivider(sBodyText)

        'STEP 2
        InsertHelpH3("Step 2", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Choose Measurements on the Fit Garments Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Select the body type.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
             "Enter and save the measurements.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "After saving the measurement chart, press " &
            "the Done button to return to the Fit Garments " &
            "Home screen.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fg\fgmeas.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Measurements")
        InsertHelpImageDivider(sBodyText)

        'STEP 3
        InsertHelpH3("Step 3", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Choose Women, Men, or Children on the Cameo Fit " &
            "Garments Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Click on the Settings tab and make any desired settings.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Print the fit garment patterns with seam allowances.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
             "Review the Settings on the Style Settings tab for " &
            "descriptions of each setting.", sBodyText)


        EndBulletListRowHTML(sBodyText)

        ' These four files and captions match the end of FGIntro exactly.
        sImageName = sImagePath & "learning\fg\fgwomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgmen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgchildren.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Settings")
        ' This divider separates Step 3's last image from the Step 4 heading, unlike the final
        ' image of the page.
        InsertHelpImageDivider(sBodyText)

        'STEP 4
        InsertHelpH3("Step 4", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Review the articles on Picture Your Fit and Editing " &
            "Digital Photos found on the Articles tab of the " &
            "Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Mark the balance lines for the chest, waist, hips, " &
            "and bicep as shown.", sBodyText)

        ' The literal carries inline strong markup and goes through the same call as the plain
        ' items, so the helper receives the tags as part of the text.
        AppendBulletItemHTMLArrow(GetArrowColor(),
             "<strong>Use light colored fabric with NO prints or patterns.</strong>", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Be certain to sew in both sleeves and insert zippers " &
            "in both the dress and pant fit garments.", sBodyText)

        ' Written on one line but the same call shape as the items above: colour, text, body
        ' string.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the Fitting Garments Help topics on the Get Fit tab.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fg\fgmarkings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mark Balance Lines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgfabrics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Fabrics")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fg\fgsew.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sew Sleeves, Zippers, and Waistbands")
        InsertHelpImageDivider(sBodyText)

        'STEP 5
        InsertHelpH3("Step 5", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Try on each fit garment.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Evaluate the fit.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
             "Review the Fit Guides on the Help Center Get Fit tab to " &
                                  "assist you in solving any fit issues.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "We also recommend that you keep the fit garments. " &
            " They can be measured to aid in determining preferences " &
            "for dress length, pant inseam length, sleeve length, " &
            "and other program settings.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Step 5 has a single picture; its divider keeps it apart from the Step 6 heading.
        sImageName = sImagePath & "learning\intro\helpgetfit.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Get Fit Tab")
        InsertHelpImageDivider(sBodyText)

        'STEP 6
        InsertHelpH3("Step 6", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "If you need assistance with fitting either fit garment, " &
            "send us the summary for the fit garment.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "The summary will include the body measurements and settings " &
            "used to draft the fit garments.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
             "Review the articles on Picture Your Fit and Editing Digital " &
             "Photos found on the Articles tab of the Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Take a full front, full back, and full side view of the " &
            "fit garments on the fit model as illustrated in the examples " &
            "below.  The head must be visible in all three photos.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "<strong>Do not</strong> send close ups of the garment.", sBodyText)

        ' The contact address is part of this literal; no field or setting supplies it, so
        ' changing it means editing this string.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Launch your email program and draft an email to support@pattern-help.example.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Review the article on Emailing Support on the Articles tab on the Help Center screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Attach the Style Summary and the three photos of the fit garments " &
            "and send them to us.  Your style summary can be found in the " &
            "folder where your program resides in the Summaries folder as shown below.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Include a description of any fitting issues and questions " &
            "you have.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "We typically respond within one business day.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fg\fgphotos.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Photos")
        InsertHelpImageDivider(sBodyText)

        'STEP 7
        InsertHelpH3("Step 7", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Once you are satisfied with the fit of your fit garments, " &
            "return to the Fit Garments module and make any necessary " &
            "changes to the measurements and settings.", sBodyText)

        ' Strong markup again: the whole instruction is wrapped, not one word.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "<strong>Set the seam allowances to 0 and save the fit garments.</strong>", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Open the patterns in Pattern Design and begin the editing " &
            "process to create new styles.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Last image of the page, so no divider follows it.
        sImageName = sImagePath & "learning\fg\fgpds.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments in Pattern Design")

    End Sub

    ''' <summary>
    ''' Three-step walkthrough for the pattern libraries, built like FGGetStarted from H3 step
    ''' headings, lists and images. Step 2 splits its items into two lists with an image between
    ''' them, so the home-screen picture sits next to the items about that screen. There are four
    ''' images and three dividers; the last image, after Step 3, has none.
    ''' </summary>
    Friend Sub PLSteps(ByRef sBodyText As String)

        InsertHelpH2("Learning Pattern Libraries", sBodyText)

        'STEP 1
        InsertHelpH3("Step 1", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' These four items match Step 1 of FGGetStarted except this first one, which points to any
        ' library instead of the fit garments module.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Launch Cameo from the desktop icon and choose the " &
            "desired Pattern Library on the Cameo Home screen.",
            sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Take a reasonable set of required body measurements from " &
            "yourself, your customer, fit model, or dress form.",
            sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Watch each measuring video to help in marking the required " &
            "body locations and taking each measurement.",
            sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Review Taking Measurements in the Measuring Guide.  " &
            "To access the Measuring Guide, choose Program Help on " &
            "any screen.  Choose Measuring Guide on the Help screen " &
            "toolbar.  The guide will open in PDF format in " &
            "Adobe Reader.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\intro\HelpGuides.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Help Guides")
        InsertHelpImageDivider(sBodyText)

        'STEP 2
        InsertHelpH3("Step 2", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "After saving the measurement chart, press the Done " &
            "button on the Measurement Chart screen toolbar to " &
            "return to the Library Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Choose the desired type of garment on the Library Home Screen.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' This is the same VELROVEXHome file that PLIntro shows for the Women's Day Wear library.
        sImageName = sImagePath & "HomeScreens\VELROVEXHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Day Wear Library Home screen")
        InsertHelpImageDivider(sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' A second list for Step 2; it has to be a new list because the previous one was closed
        ' before the home-screen image.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Select from the available style " &
            "options to build the style.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Choose the desired components for " &
            "darts, sleeves, collars, and pockets.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pl\PLDesignStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Style")
        InsertHelpImageDivider(sBodyText)

        'STEP 3
        InsertHelpH3("Step 3", sBodyText)

        '#### Bullets
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
             "Make any desired settings.", sBodyText)

        ' The span with its class attribute is part of the literal; doubled quotes put the
        ' attribute's quote characters into the string, and the space just inside the span keeps
        ' the words apart, giving "Review the<span class="textHelpLabel"> Settings Guide</span>".
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Review the<span class=""textHelpLabel""> " &
            "Settings Guide</span> on the Program Help " &
            "screen for descriptions of each setting.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Save the patterns and open them in Pattern " &
            "Design for editing.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' PLSettingsTab is shown again in PLProject1 under a different caption; captions are set
        ' per call, not per file.
        sImageName = sImagePath & "learning\pl\PLSettingsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Settings")

    End Sub

    ''' <summary>
    ''' Project page. It starts with H1 rather than the H2 used by the other pages, then adds one H2
    ''' section and several H3 subtopics. When gbPrintDoc is False the page opens with a note and
    ''' the help guides picture; when True those are skipped and a divider is added after the last
    ''' image, so the two outputs differ at both ends.
    ''' </summary>
    Friend Sub PLProject1(ByRef sBodyText As String)

        InsertHelpH1("Pattern Libraries Project", sBodyText)

        ' When gbPrintDoc is False, the page begins with a pointer to the projects guide and its
        ' picture; when True, the text rows follow the heading directly.
        If gbPrintDoc = False Then
            InsertHelpNoteHTML("The Pattern Libraries project can " &
                                      "also be found in the Cameo Projects " &
                                      "Guide.", sBodyText)

            ' Unlike every other image path in this module, this one is joined from gsSystemPath
            ' at call time rather than from sImagePath; the added text is the same
            ' "\Help\Images\", so the two agree as long as gsSystemPath has not changed since the
            ' module was first used.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
            ' The divider is inside the If, so it is emitted only together with the image it
            ' follows.
            InsertHelpImageDivider(sBodyText)
        End If

        InsertHelpRow("In the Cameo Pattern Libraries, you can create " &
                         "hundreds of garment styles drafted to the " &
                         "measurements entered and the design and " &
                         "fit settings selected.  The library functions are " &
                         "found on the drop down menus and the top " &
                         "toolbar.", sBodyText)

        InsertHelpRow("After you have taken body measurements and sewn " &
                         "and fit the fit garments, choose the desired " &
                         "garment type from the library Home screen " &
                         "or the Garments menu to begin designing " &
                         "your own custom fit styles.", sBodyText)

        ' This H2 sits under the page's H1, giving three heading levels; no other page in this
        ' module uses H1.
        InsertHelpH2("Designing a Style", sBodyText)

        ' One text row carries the whole paragraph; full stops inside the literal are followed by
        ' two spaces, as elsewhere in the module.
        InsertHelpRow("Once on the selected garment style screen, " &
                   "you will see the patterns drafted on the left on " &
                   "the Patterns tab.  The Style Summary, " &
                   "Fit Defaults Summary, Design Defaults Summary, " &
                   "and Finished Garment Dimensions will also be " &
                   "available on tabs on the left side of the screen.  " &
                   "The style options and settings will be displayed " &
                   "on tabs on the right side of the screen.  Each " &
                   "garment style screen opens with patterns " &
                   "for the classic style for that garment type.  " &
                   "The classic style for each garment type most " &
                   "closely matches the fitting garments that were " &
                   "sewn and tested.", sBodyText)

        ' Five screenshots in a row, each with a divider: the design screen, then its patterns,
        ' styles, components and settings tabs. The first and last files also appear in PLSteps,
        ' with different captions there.
        sImageName = sImagePath & "learning\pl\PLDesignStyle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Design screen")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLPatternsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern tab")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLStylesTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Styles tab")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLComponents.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Components tab")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pl\PLSettingsTab.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Settings tab")
        InsertHelpImageDivider(sBodyText)

        ' Each subtopic below, covering sketches, sloper overlay, summary and defaults, follows
        ' one pattern: an H3 heading, text rows, one image, then a divider unless it is the page's
        ' last image.
        InsertHelpH3("Style Sketches", sBodyText)

        InsertHelpRow("A front and back sketch of the selected " &
           "style options will appear in the lower right corner " &
           "of the garment design screen.  This sketch is a " &
           "visual aid only.  The sketch is not an exact " &
           "representation of the finished garment.  The " &
           "purpose of this sketch is to demonstrate how " &
           "the main components (bodice, skirt or pants, " &
           "collar, pockets, sleeves, and cuffs) will look " &
           "together.  Design options such as ease, armhole " &
           "depth, button size, button width, neckline depth, " &
           "shoulder pad allowance, pocket size, collar width " &
           "cuff width, etc. will have no affect on the " &
           "style depicted.", sBodyText)

        sImageName = sImagePath & "learning\pl\PLSketches.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sketches")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Sloper Overlay", sBodyText)

        InsertHelpRow("The sloper overlay is a representation of your " &
                          "body measurements with the same ease and " &
                          "fit settings set for the Fit Garment defaults." &
                          "  The pattern pieces can be viewed with a " &
                          "Sloper Overlay to show how each style changes " &
                          "from the body measurements and default " &
                          "settings.    This Sloper Overlay appears " &
                          "as a pink outline on top of the drafted " &
                          "patterns.  Use the Sloper Overlay to see how " &
                          "ease, armhole depth, neckline depth, shoulder " &
                          "pad allowance, length, and other settings " &
                          "change your style from that of your " &
                          "fitting garments.", sBodyText)

        sImageName = sImagePath & "learning\pl\PLSloper.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sloper Overlay")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Style Summary", sBodyText)

        InsertHelpRow("The Style Summary is a comprehensive list " &
                      "of all of the current style options " &
                      "selected and design and fit settings.  " &
                      "The Style Summary includes the " &
                      "current body measurements and finished " &
                      "garment measurements. The Style Summary " &
                      "also contains the front and back sketch.  The " &
                      "Style Summary can be printed or saved " &
                      "as a .DOCX file that can be opened and " &
                      "edited in a word processor.  To view the " &
                      "style summary, select the Summary tab on " &
                      "any garment design screen and the " &
                      "Style Catalog and Print screens.  We " &
                      "HIGHLY recommend that you review your " &
                      "Style Summary prior to printing and saving.",
                      sBodyText)

        sImageName = sImagePath & "learning\pl\PLSummary.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Summary")
        InsertHelpImageDivider(sBodyText)

        ' Default Settings has five text rows under one heading before its single image; each row
        ' is a separate InsertHelpRow call, so each reaches the helper as its own row.
        InsertHelpH3("Default Settings", sBodyText)

        InsertHelpRow("The program requires initial settings to " &
                      "draft patterns.  When you launch the " &
                      "program for the first time, the patterns " &
                      "will be drafted to factory settings.", sBodyText)

        InsertHelpRow("Factory settings are not our recommendations " &
                   "for your personal settings.  They are simply " &
                   "a place for the program to start.    Your " &
                   "fitting garments and personal preferences " &
                   "will determine your default settings.", sBodyText)

        InsertHelpRow("After you have completed your fitting garments " &
                      "and are satisfied with the fit, the program " &
                      "provides the ability for you to choose your " &
                      "own default settings for many of the design " &
                      "options such as armhole depth, neckline depth, " &
                      "garment length, etc.  Settings have been " &
                      "divided into settings we consider crucial for " &
                      "proper fit and those settings that are more " &
                      "for design and style preferences.", sBodyText)

        InsertHelpRow("Once saved, these Fit and Design Defaults will " &
                      "be recalled and used to make the initial " &
                      "settings for each of the garment types.  " &
                      "Defaults must be saved for each measurement " &
                      "chart while it is loaded and for each garment " &
                      "type.", sBodyText)

        InsertHelpRow("We highly recommend that you review the " &
                      "Design and Fit Settings Guide to better " &
                      "understand how each setting affects drafting " &
                      "the patterns.  The Fit and Design Defaults " &
                      "Summaries can be viewed on each garment " &
                      "style screen by clicking on the corresponding tab.", sBodyText)

        ' Last image of the page; whether a divider follows depends on gbPrintDoc.
        sImageName = sImagePath & "learning\pl\PLDefaults.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Default Settings")

        ' Only with gbPrintDoc True does the page end with a divider after this image; with False
        ' it ends on the image itself, as the other four pages do.
        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

End Module
