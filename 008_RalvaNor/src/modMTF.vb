''' <summary>
''' Builds the help articles for fitting patterns to client measurements: the introduction, the step
''' list, base sizes, fit models, body side, garment types, tags and the two lesson projects. Each
''' Friend Sub takes the caller's text buffer ByRef and passes it, in a fixed order, to shared
''' helpers that add headings, paragraphs, notes, bullet or numbered lists and captioned images. The
''' order of calls inside a sub is the order of the article's content. All subs share the read-only
''' image folder, the list column span and a scratch image-name field. The global gbPrintDoc flag
''' switches between the printed guide and on-screen help: it adds a chapter heading, closing
''' dividers, or a cross-reference note.
''' </summary>
Module modMTF

    ''' <summary>
    ''' Worked out once, when the module is first used, from the global gsSystemPath. A later change
    ''' to gsSystemPath is not seen here. It ends with a backslash, so the relative names added to
    ''' it must not start with one. For example, a system path of D:\Prog gives
    ''' D:\Prog\Help\Images\.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Scratch value shared by every sub. It is set just before each PlaceArticleImageBelow call
    ''' and keeps the last image path between calls. Nothing reads it before it has been reassigned,
    ''' so it carries no meaning from one article to the next.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Scratch caption used only by GarmentTypeSelection. It is reassigned before each of that
    ''' sub's two image calls. Every other sub passes its caption as a literal.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Kept as a string because the list helpers take it that way. Every bullet and numbered list
    ''' in the module passes this one value, so changing it changes the span of all of them at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Opens the chapter. In print mode it adds the chapter heading. It then alternates short
    ''' bullet lists with illustrating images, adds a prerequisites note, and ends with the
    ''' nine-item task list that MTFSteps later expands into its own sections.
    ''' </summary>
    Friend Sub MTFIntro(ByRef sBodyText As String)
        ' The numbered chapter title goes only into the printed guide. On-screen, the article
        ' starts directly at the Introduction heading.
        If gbPrintDoc Then
            InsertHelpH1("Chapter 6: Made to Fit", sBodyText)
        End If

        InsertHelpH2("Introduction", sBodyText)
        InsertHelpRow("Made to Fit provides the ability to alter the patterns you create to client measurements. Patterns developed to fit a Base or Sample size will grow and shrink in the correct places to fit your Client.  Once you have successfully created and fit the base patterns to your fit model, they can be resized to fit any number of clients.", sBodyText)

        ' Relative names are appended to sImagePath. For example, "homescreens\mtfhome.png"
        ' becomes the system path followed by \Help\Images\homescreens\mtfhome.png.
        sImageName = sImagePath & "homescreens\mtfhome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Made to Fit Home Screen")
        ' Every image in this sub is followed by a divider, so the next paragraph or list starts
        ' below it. Removing one joins the image to the text that follows.
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("Made to Fit functions on the following premise:", sBodyText)

        ' Each CreateBulletListRowHTML is closed by EndBulletListRowHTML before any heading, row
        ' or image is added. Lists are never left open across other content. Any new item has to
        ' go between such a pair.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for every item rather than once per list. Each bullet gets
        ' whatever that call returns at the moment it is added.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Sample patterns are created for a specific body or dress form.  These patterns must fit the body or dress form to your quality standards.  The altered pattern will only fit as well as the base pattern fits the body or dress form.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns made for that body or dress form are tagged to define the location of the bust, waist, hips, etc.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The same tag illustration is reused by MTFSteps and, with the name in lower case, by
        ' MTFProject1. Renaming the file affects all three articles.
        sImageName = sImagePath & "learning\mtf\Cameo100Tags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Made to Fit Tags")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Measurements are taken from the body or dress form and entered as the Base measurements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Measurements are taken from the customer’s body and entered as the Client’s measurements.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\MTFAlterMeasurements.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurements")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Base measurements are compared to Client measurements and the patterns are altered to fit the customer.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\MTFAlterDone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Altering Patterns")
        InsertHelpImageDivider(sBodyText)

        ' Doubled quotes inside the literal put plain quotation marks around As Is in the text.
        ' The leading space separates the message from whatever prefix the note helper adds.
        InsertHelpNoteHTML(" Due to the fact that you must have a set of body measurements that fit the base pattern, patterns found in historic costume books cannot be used ""As Is"".  You must first make the patterns to fit a physical body or dress form so that measurements can be taken for the body or dress form.  This is also true for full-size stock patterns.  You must be able to determine the body measurements the patterns fit to accurately use those patterns in the Made to Fit module.", sBodyText)

        InsertHelpH3("Made to Fit Steps", sBodyText)

        InsertHelpRow("The following tasks must be completed to change a base-sized pattern to client measurements:", sBodyText)

        ' These nine items only summarise the workflow. Their order should stay consistent with
        ' the sections of MTFSteps, which cover the same tasks in more detail.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the patterns in Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the Help topics -<span class=""textHelpLabel"">Determining Your Fit Models, Creating Proper Patterns, and Closing Boundaries</span> for details on best practices for creating patterns to be altered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Determine the body side and arrange the patterns on screen as described in this chapter and save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Style Sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Pattern Sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Attach tags to the patterns to be altered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the Base and Client measurements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the measurements to be used in the custom fit process.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Alter and save the client patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Builds the step-by-step article. There are four numbered step headings, then two unnumbered
    ''' ones for tagging and for choosing charts. Each heading is followed by a short bullet list
    ''' and one or more images. Only the closing divider depends on print mode.
    ''' </summary>
    Friend Sub MTFSteps(ByRef sBodyText As String)
        InsertHelpH2("Learning Made to Fit", sBodyText)

        InsertHelpRow("The following tasks must be completed to resize a base-sized pattern to a client’s measurements:", sBodyText)

        ' The step numbers are part of the literal heading text and are not generated. Adding or
        ' reordering a step means editing these strings by hand.
        InsertHelpH3("Step 1 - Enter Body Measurements ", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the BASE measurement chart used to create the base patterns that will be altered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the CLIENT measurements that will be used to alter the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The measurements must be taken from a fit model or dress form according to our instructions.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "Measurements\measwomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Charts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Step 2 - Create the Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create, edit and save the patterns to the body measurements in the Pattern Design module.", sBodyText)
        ' Items may carry inline markup. The span class is written with doubled quotes so that it
        ' stays inside the VB string, and the helper receives it as part of the item text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-redbold"">NOTE: </span> The patterns to be altered MUST fit these base measurements for the graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Test fit the patterns on the fit model or dress form.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the <span class=""textHelpLabel""> Creating Proper Patterns and Determining Base Sizes </span>articles for details on best practices for creating patterns to be graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Designate reference lines such as grade lines, mirror lines, and grainlines in the Pattern Design module, if needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Arrange the patterns on the Pattern Design screen as described in the chapter on Grading in the Cameo Help Guide or the article on <span class=""textHelpLabel"">Determining the Body Side</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the patterns in Pattern Design.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\Patterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns to Alter")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Step 3 - Create a Style Sheet", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the style sheet in Style Manager.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\sm\stylesheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Step 4 - Create a Pattern Sheet", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the pattern sheet in Style Manager", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""textHelpLabel"">Determining the Body Side</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\sm\patternsheet3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Tags", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Attach tags in Made to Fit to the patterns to be altered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""textHelpLabel"">Attaching Tags</span> for suggested tags.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\Cameo100Tags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Tags")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Select Measurement Charts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the CLIENT and BASE measurements to be used in the custom fit process.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Alter and save the client patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtfselectclients.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Measurements")
        InsertHelpImageDivider(sBodyText)

        ' The last image of the article. Its divider is added only for the printed guide, so
        ' on-screen pages do not end with a trailing divider.
        sImageName = sImagePath & "learning\mtf\MTFAlterDone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Altered Patterns")

        ' The same closing pattern is used in MTFBaseSize, MTFBodySide, GarmentTypeSelection,
        ' MTFTags and SuggestedTags. In print mode a divider separates this article from the next
        ' one appended to the guide.
        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Short article: two paragraphs on choosing a base size, then two images. The divider between
    ''' the images is always added; the one after the last image is added only when printing.
    ''' </summary>
    Friend Sub MTFBaseSize(ByRef sBodyText As String)
        InsertHelpH2("Determining the Base Size", sBodyText)

        ' Worked example in the text: sizes step by 2, so two sizes either way of base 10 covers 6
        ' to 14, and of base 20 covers 16 to 24. Clients at 6 and 24 therefore need both bases.
        InsertHelpRow("To retain the desired style characteristics, a sample or base size pattern should be sized no more than two or three sizes in either direction of the base size.  For example, if you have a client who is a size 6 and a client who is a size 24, a base size pattern would be needed in a size 10 and a size 20.  Clients with measurements close to the 6 through 14 would be evolved from the size 10.  Clients with measurements close to a 16 through 24 would be resized using the size 20 as the base size. ", sBodyText)

        ' The red bold label comes from the txt-redbold class in the span. The rest of the
        ' paragraph is plain row text.
        InsertHelpRow("<span class=""txt-redbold"">Important:</span>  The Base measurements entered in Made to Fit MUST be the same measurements used to draft the base patterns that will be sized in Made to Fit.", sBodyText)


        sImageName = sImagePath & "learning\mtf\MTFAlterMeasurements.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Base vs Client Measurements")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\MTFBaseSize.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Alter 2 Sizes Up and Down")

        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' The longest sequence in the module. It has explanatory rows, then five separate numbered
    ''' lists interleaved with images of the measuring guide, measurement charts and fit garments
    ''' for women, men and children. It closes with a paragraph rather than an image, so no
    ''' print-mode divider check is needed.
    ''' </summary>
    Friend Sub MTFFitModels(ByRef sBodyText As String)

        InsertHelpH2("Fit Models", sBodyText)

        InsertHelpRow("If you are going to be creating patterns to use in Made to Fit or Grading, you will first need to determine who will be your fit model.  Your fit model provides the measurements for the base measurement chart that will be used to draft the initial patterns for all of your styles.  Fitting the fit garments to your fit model is <strong>absolutely crucial</strong> to the success of the patterns you alter to fit your clients or create in your standard size ranges.", sBodyText)

        InsertHelpRow("Your fit model can be anyone appropriate for the types of patterns you wish to create.  It can be yourself, your best friend, or a dress form.  ", sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fitmodels.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Models")
        InsertHelpImageDivider(sBodyText)

        ' Same arithmetic as MTFBaseSize. Ten sizes from 6 to 24 are split into two groups of
        ' five, each centred on a fit model at 10 or 20.
        InsertHelpRow("If you wish to create patterns in a range of more than 5 sizes, you will need at least two fit models - one in the middle of the lower size range and one in the middle of the upper size range.", sBodyText)

        InsertHelpRow("For instance, if you are creating sizes 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, your fit models should be the size 10 and the size 20.  This will ensure that when graded or altered, the patterns do not become too distorted.", sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fitmodel1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Base Size 10")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fitmodel2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Base Size 20")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("Once you have decided upon your fit models, follow the steps below.", sBodyText)

        ' The numbered steps are cut into separate lists so that images can sit between them. Each
        ' list is opened with the same True argument and sColSpan, and each is closed before the
        ' next image is placed.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Review Taking Measurements in the Measuring Guide.", sBodyText)
        AppendNumberedListItemHTML("Watch the measuring instruction videos.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\measfitguide.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Guide")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\intro\helpvideos.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Videos")
        InsertHelpImageDivider(sBodyText)

        ' Continues the steps after the measuring guide and video images, again as its own list.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Take a set of body measurements for your fit model according to our instructions.", sBodyText)
        AppendNumberedListItemHTML("Take and enter any appropriate optional measurements such as sleeve length or inseam length.", sBodyText)
        AppendNumberedListItemHTML("Draft the appropriate fitting garments according to our instructions. ", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "Measurements\measwomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Measurements")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fgwomen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Measurements\measmen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Measurements")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fgmen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Measurements\measchildren.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Measurements")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fgchildren.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Fit Garments")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Sew and fit the fitting garments on your fit model.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fitgarments.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Review the article - Picture Your Fit and the pertinent Fit Guide articles.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fgarticles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Articles")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Make and save any changes to the body measurements in the chart.", sBodyText)
        AppendNumberedListItemHTML("Denote any fit and design settings needed to fit the garments correctly.  These settings can be saved as optional data with the chart.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\fitsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Settings")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\fitmodels\optionaldata.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Optional Data")
        InsertHelpImageDivider(sBodyText)

        ' The article ends on this row, not on an image. Unlike the image-ending subs, it adds no
        ' trailing divider in either mode.
        InsertHelpRow("Once perfected, these body measurements and fit and design settings should then be used to create the base patterns you will alter in Made to Fit or grade in Grading.", sBodyText)

    End Sub

    ''' <summary>
    ''' Explains body-side selection in four parts: a warning row with images, then subsections on
    ''' symmetrical, mirroring and asymmetrical patterns under H4 headings. Each part pairs one
    ''' explanatory row with several images.
    ''' </summary>
    Friend Sub MTFBodySide(ByRef sBodyText As String)

        InsertHelpH2("Determining Body Side", sBodyText)

        ' The bold emphasis is inline markup in the row text. The helper receives it unchanged,
        ' along with the rest of the paragraph.
        InsertHelpRow("<strong>Selecting the correct body side when creating the Pattern Sheet is critical to the resizing of patterns in Made to Fit or Grading.</strong>  If the wrong body side is selected, the patterns will resize in the wrong direction.</strong>", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Selecting Body Side on Pattern Sheet")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Incorrect\Correct Body Side")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Arranging Patterns", sBodyText)

        InsertHelpRow("To aid in choosing the Body Side correctly on the Pattern Sheet, it helps to arrange patterns carefully on the Pattern Design screen.  As you look at the screen in Pattern design, all the patterns on the left side of the screen will wrap around the left side of the body.  All the patterns on the right side of the screen will wrap around the right side of the body.  Patterns such as waistbands and collars not cut on the fold are drafted for BOTH sides of the body.", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Arrange Patterns")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Left and Right Body Sides")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns for Both Body Sides")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("To arrange the patterns, draw a vertical center line in the middle and place patterns to the right and left of the center line as they would be placed on the body. The vertical center line can be deleted once you have finished arranging the patterns.  Also, make certain to allow enough space between the patterns to accommodate the new sizes.", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Arrange Patterns")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Arrange Patterns")
        InsertHelpImageDivider(sBodyText)


        ' H4 headings nest these three subsections under the Arranging Patterns H3. The body-side
        ' material reads as one article with sub-parts.
        InsertHelpH4("Symmetrical Patterns", sBodyText)
        InsertHelpRow("All symmetrical patterns drafted in the Cameo Fit Garments module and Pattern Libraries are drafted for the <strong>LEFT</strong> side of the body. For that reason, we recommend that you work with LEFT side patterns only when creating symmetrical patterns.  If your symmetrical patterns were created for the right side of the body, use the Flip Vertical tool in Pattern Design to change them to left side.", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments module")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Symmetrical Patterns for Left Body Side")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flip Vertical")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Mirroring Patterns", sBodyText)
        InsertHelpRow("And, Since you have to attach a tag or grade rule to every point on each pattern, it also speeds the tagging process in Made to Fit and Grading if you work with patterns that have not been mirrored.  If needed, patterns can be mirrored after the resizing process has been completed.  To mirror patterns after resizing, make sure to designate a mirror reference line in Pattern Design prior to creating the Pattern Sheet.", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach tags to every point")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mirrored and Non Mirrored Patterns")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Designate Mirror Lines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside16.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mirror After Resizing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Asymmetrical Patterns", sBodyText)
        ' Explains the tag-numbering rule shown in the last three images: switching between Left
        ' and Right body side switches tag numbers between odd and even.
        InsertHelpRow("For asymmetrical patterns, you will have to work with patterns for both the left and right side of the body. For this reason, it helps to add an internal line that marks the center of each pattern as shown.  Choose BOTH for the side of the body when creating the pattern sheet.  When attaching tags, you will need to alternate the Left and Right Body Side settings as you move around the asymmetrical pattern.  Look at the numbers for each tag.  They will alternate between odd and even numbers when the body side is changed.", sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside19.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Asymmetrical Patterns")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside18.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Both for Body Side on Pattern Sheet")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside21.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tags for Left Body Side")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\bodyside22.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tags for Right Body Side")
        InsertHelpImageDivider(sBodyText)

        ' Final image. As in the other articles, its divider is emitted only when building the
        ' printed guide.
        sImageName = sImagePath & "learning\bodyside\bodyside23.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Odd and Even Numbers for Tags")
        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Lists the built-in garment types as bullets and defines the combined types in a paragraph.
    ''' It adds a note on user-defined types and shows two images, using the sCaption field for
    ''' their captions.
    ''' </summary>
    Friend Sub GarmentTypeSelection(ByRef sBodyText As String)

        InsertHelpH2("Garment Types", sBodyText)

        ' The bullet list that follows names eleven types. Adding a type to the help means adding
        ' one more AppendBulletItemHTMLArrow between the create and end calls.
        InsertHelpRow("Garment types are selected when creating Style Sheets in Style Manager.  It is critical to the Measurement Grading process that you select the correct garment type.  The following garment types can be graded in Measurement Grading: ", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Blouses", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Shirts", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dresses", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Sheaths", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Jackets", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Jumpsuits", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Coveralls", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirts", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Pants", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodysuits", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Leotards", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The definitions separate the four combined types by two features: whether there is a
        ' waistline seam, and whether the lower part is a skirt or pants with a crotch.
        InsertHelpRow("For Made to Fit and Measurement Grading, dresses are defined as a garment (bodice and skirt) attached with a waistline seam.  Sheaths are skirted garments that do not have a waistine seam.  Jumpsuits are garments (bodice and pants) attached with a waistline seam.  Coveralls are one-piece garments with a crotch and no waistline seam.", sBodyText)

        InsertHelpRow("User-defined garment types can be created in the Cameo System Manager.  Select Settings on the Cameo Home screen and then click on the Garment Types tab.", sBodyText)

        InsertHelpNoteHTML(" User-defined garment types cannot be used in Made to Fit or the Measurement Grading.  They can be used with Marker Layout and Coordinate Grading, if desired.", sBodyText)

        ' Caption and path are both set in fields before the call. The second image reassigns
        ' both, so each call gets its own pair.
        sImageName = sImagePath & "GRD\GarmentTypes.png"
        sCaption = "Garment Types"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "SysMgr\SMGarments.png"
        sCaption = "Garment Types on Settings Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Builds the tagging article: two intro rows, a second H2 with ten best-practice items in one
    ''' numbered list, a pointer note, and one image. The image's closing divider depends on print
    ''' mode.
    ''' </summary>
    Friend Sub MTFTags(ByRef sBodyText As String)

        InsertHelpH2("Selecting Tags", sBodyText)

        InsertHelpRow("Tags identify the various points on each pattern as to their location on the body.  A tag must be attached to each construction point on each pattern prior to altering.", sBodyText)

        InsertHelpRow("Once tags have been attached to the patterns, the pattern file is saved and tags do not have to be attached again.  The style can be opened and sized again using any number of Client measurement charts or Measurement Grading Size Tables.", sBodyText)

        ' A second H2 inside the same article. The best practices appear at the same heading level
        ' as Selecting Tags rather than beneath it.
        InsertHelpH2("Best Practices for Tagging", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Review the Help topics on<span class=""textHelpLabel""> Creating Proper Patterns, Determining Body Side, and Determining Base Sizes </span>for details on best practices for creating patterns that will be tagged.", sBodyText)
        AppendNumberedListItemHTML("Patterns that do not need to be sized, such as plackets or pockets, must still be included in the style when the pattern sheet is created.  Use the Skip function to attach a No Change tag to all points on patterns that will not be sized.", sBodyText)
        AppendNumberedListItemHTML("If the patterns were designated for the right or left side of the body in the Style Manager, the correct Body Side option button will be selected.", sBodyText)
        AppendNumberedListItemHTML("If the pattern is asymmetrical and was designated for both sides of the body in the Style Manager, choose the right or left body side option button to indicate to which side of the body the circled construction point belongs.", sBodyText)
        AppendNumberedListItemHTML("For patterns such as waistbands or pockets, the body side selection may not be relevant.", sBodyText)
        AppendNumberedListItemHTML("As you proceed around the pattern, change the right and left side of the body option buttons, if needed.  As you change between the right and left body side options, the tag numbers will change between odd and even numbers.", sBodyText)
        AppendNumberedListItemHTML("You may not use all of the tags in the list.  Use only those that apply to your particular pattern.", sBodyText)
        AppendNumberedListItemHTML("If the circle hits the same point more than once, you may not have trimmed lines and arcs correctly during the pattern making process.  Simply attach the same tag again and the patterns should alter correctly.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-redbold"">Important: </span></strong>For points that do not have a corresponding tag name, use the tag description for the point <strong>closest</strong> to the circled construction point location.", sBodyText)
        ' Item text mixes span and strong markup. Whatever markup the string holds goes into the
        ' list item as is.
        AppendNumberedListItemHTML("<span class=""txt-redbold"">Important: </span></strong> On patterns with seams that are actually dart equivalents, the seams must be tagged as darts.  For example, a princess bodice with one seam from the shoulder to the waist may actually be a seam replacing two darts.  See the section on Tag Recommendations below for examples of seams used as dart equivalents and seams used as decorative seam lines.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpNoteHTML("Suggested tags can be found in the Appendix of the Help Guide and the Help Center topics.", sBodyText)

        sImageName = sImagePath & "grd\grd6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Only a heading, one row and five tag images. Each image except the last is followed by a
    ''' divider, and the last one gets its divider only in print mode.
    ''' </summary>
    Friend Sub SuggestedTags(ByRef sBodyText As String)

        InsertHelpH2("Suggested Tags", sBodyText)

        InsertHelpRow("The following images show suggested tags for a variety of patterns.", sBodyText)

        ' The files are named tags1 to tags5 and appear in that order. A new sheet needs its own
        ' path assignment and call pair.
        sImageName = sImagePath & "learning\mtf\tags1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\tags2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\tags3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\tags4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\tags5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        If gbPrintDoc Then
            InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Starts the projects section with an H1 in both modes. In on-screen help it adds a note and
    ''' image pointing to the separate projects guide. It then gives the prerequisite note and
    ''' Lesson 1, with setup and tagging steps, as two numbered lists followed by reference images.
    ''' </summary>
    Friend Sub MTFProject1(ByRef sBodyText As String)

        InsertHelpH1("Made to Fit Projects", sBodyText)

        ' Skipped when printing, because the printed output is itself a guide. Only on-screen help
        ' gets the cross-reference note and its image.
        If Not gbPrintDoc Then
            InsertHelpNoteHTML("The Made to Fit projects can also be found in the Cameo Projects Guide.", sBodyText)
            ' Built from gsSystemPath at call time instead of from sImagePath. The result matches
            ' sImagePath plus "learning\intro\helpguides.png" only while gsSystemPath is unchanged
            ' since the module was first used.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Emitted in both modes, before any lesson content, so the prerequisite shows whichever
        ' branch ran above.
        InsertHelpNoteHTML("<strong> The Pattern Design, Style Sheet, and Pattern Sheet Projects MUST be completed prior to continuing with the Made to Fit Project.</strong>", sBodyText)

        InsertHelpH2("Lesson 1:  Attach Tags", sBodyText)

        InsertHelpH3("Tags Setup", sBodyText)

        InsertHelpRow("To Alter Patterns in Made to Fit, tags must first be attached to the patterns to set the location of the waist, hips, darts, etc.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Made to Fit from the Cameo Home screen.", sBodyText)
        AppendNumberedListItemHTML("To attach tags, choose Attach Tags from the Made to Fit screen.  The Tag Set Up screen will appear.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        AppendNumberedListItemHTML("Select the Cameo_100 style from the Styles list box.", sBodyText)
        AppendNumberedListItemHTML("Press Next and the Attach Tags screen will appear.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtftagssetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Tags Setup")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Tags", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The step text gives the height in both inches and centimetres. Any change to the value
        ' must update both figures in this literal.
        AppendNumberedListItemHTML("Set the text height to .75 in (2 cm) on the toolbar.  This setting will become disabled upon attaching the first rule.", sBodyText)
        AppendNumberedListItemHTML("Tag the skirt front.  All construction points will receive a tag.  To attach a tag, double click on the corresponding tag number to set the tag for the circled point.", sBodyText)
        AppendNumberedListItemHTML("Proceed around the skirt front pattern until all tags have been attached and Next is enabled.  The order in which the points become circled may vary depending upon how the patterns were created.", sBodyText)
        AppendNumberedListItemHTML("When tagging the skirt front is completed, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach tags around the skirt back pattern.", sBodyText)
        AppendNumberedListItemHTML("When tagging the skirt back is completed, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach tags around the waistband pattern.", sBodyText)
        AppendNumberedListItemHTML("Press Save when all tags have been applied.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Welcome screen. ", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertHelpNoteHTML(" Pay close attention to the Side of the Body selection as it changes the tags that are attached.", sBodyText)

        sImageName = sImagePath & "learning\mtf\mtftags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Tags")
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "learning\mtf\tagstoolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Set Text Height")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\bodyside\BodySideTags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Body Side")
        InsertHelpImageDivider(sBodyText)

        ' Reference note and final skirt-tag image. No divider follows the image in either mode,
        ' so the next article starts directly after it.
        InsertHelpNoteHTML("As a reference, the image below shows the tags for each point on the skirt patterns.  <strong>For points that do not have a corresponding tag name, use the tag description for the point closest to the construction point location.</strong>", sBodyText)
        sImageName = sImagePath & "learning\mtf\cameo100tags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Project Skirt Tags")

    End Sub

    ''' <summary>
    ''' Lesson 2 continues the project started by MTFProject1 and uses H2 and H3 headings without
    ''' its own H1. It depends on being placed after MTFProject1 for the heading structure to read
    ''' correctly. It has a setup list, three images, an alteration list and three result images.
    ''' </summary>
    Friend Sub MTFProject2(ByRef sBodyText As String)

        InsertHelpH2("Lesson 2:  Alter the Style", sBodyText)

        ' The sentence lists what the two numbered lists below walk through: chart and style
        ' selection first, then labels and alteration.
        InsertHelpRow("To alter the style: a Style, a Client measurement chart and a Base measurement chart will be selected.  Labels will be set for the patterns, and the patterns will be altered.", sBodyText)

        InsertHelpH3("Alter Style Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Alter Patterns from the Made to Fit screen.  The Alter Patterns Set Up screen will appear.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        AppendNumberedListItemHTML("Select Cameo_100 for the Style, Cameo 10 for the Base Size, and Cameo Sample Client for the Client Name.", sBodyText)
        AppendNumberedListItemHTML("Press Next to go to the Alter Patterns screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtfaltersetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Alter Patterns Setup")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtfselectclients.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Clients")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\MTFAlter.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Alter Patterns Screen")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("Alter Style", sBodyText)

        ' The eight steps form one list. The result images come after the list closes, so the step
        ' that mentions the image below still refers to content placed later.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Press the Labels button.", sBodyText)
        AppendNumberedListItemHTML("Check the Add Pattern Name, Add Client Name, and Select All Patterns check boxes (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("Add the labels by pressing the Apply button.  The labels will appear when the alteration is completed.", sBodyText)
        AppendNumberedListItemHTML("Press Done on the Labels screen.", sBodyText)
        AppendNumberedListItemHTML("Press the Alter button.  It will take a minute for the patterns to alter and labels to be set.", sBodyText)
        AppendNumberedListItemHTML("Press Save.", sBodyText)
        AppendNumberedListItemHTML("The image below shows the finished skirt pattern.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Made to Fit Home screen.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtflabels.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Labels")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\mtf\mtfalterdone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Altered Patterns")
        InsertHelpImageDivider(sBodyText)

        ' Last image of the lesson. Unlike most other subs, no divider is added here even in print
        ' mode, so the following article begins directly after it.
        sImageName = sImagePath & "learning\mtf\mtfaltersaved.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Patterns")

    End Sub

End Module
