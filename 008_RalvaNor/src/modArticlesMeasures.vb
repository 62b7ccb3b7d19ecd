Module modArticlesMeasures

    ''' <summary>
    ''' Scratch field that holds the full path of the image about to be placed. Every sub in the
    ''' module assigns it immediately before each PlaceArticleImageBelow call, so no value is
    ''' carried from one article or section into the next. Keep that assign-then-place pairing when
    ''' adding an image: a section that skipped the assignment would pass on the path left by the
    ''' previous image.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Root folder for every article image. It ends in a backslash, so each relative path appended
    ''' later starts directly with a folder name such as Measurements\. As a ReadOnly module field
    ''' it is initialised once, when the module is first used. gsSystemPath must already hold its
    ''' final value by then, and later changes to gsSystemPath are not seen here. Example: with
    ''' gsSystemPath equal to C:\Prog, the women's chest image resolves to
    ''' C:\Prog\Help\Images\Articles\Measurements\women\Chest.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Articles\"
    ''' <summary>
    ''' Column span passed as text to every bullet list row and numbered list row in the module.
    ''' Because every list shares this one value, changing it changes the span of every list in
    ''' every article at the same time.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ' ARTICLE
    ' MEASUREMENTS / Measurements Screen Intro 
    Friend Sub MeasuresIntroArticle(ByRef sBodyText As String)
        ' Heading level 1
        InsertHelpH1("Introduction to Measurements", sBodyText)

        ' Builds the introductory measurements article. It opens with a paragraph and four
        ' must-follow bullets, then three warning notes, then six images interleaved with
        ' instruction paragraphs and the Getting Help steps. Unlike the per-library measuring
        ' articles further down, it reads neither gbPrintDoc nor udtGlobal.CameoModule, so printed
        ' and on-screen output are identical. Every image comes straight from the Measurements
        ' folder, never from a women, children or men subfolder.
        InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements <span class=""txt-dkredbold"">MUST</span> first be taken.",
                      sBodyText)
        ' The list opened here is closed after the fourth bullet. Every AppendBulletItemHTMLArrow
        ' call between the two goes into this list, so any new must-follow point belongs before
        ' the EndBulletListRowHTML call.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each bullet instead of being stored once, so every
        ' bullet takes whatever colour that call returns at that moment. The same per-bullet call
        ' runs through every bullet list in the module.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Measurements <span class=""txt-dkredbold"">MUST</span> be taken according to our instructions for the program to work properly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "While we do not recommend it, if you have no one to assist you, it is possible to take the required measurements yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Follow the instructions carefully in the <span class=""txt-dkbluebold"">MARKING THE BODY</span> article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To take accurate body measurements and mark the body properly, measurements <span class=""txt-dkredbold"">MUST</span> be taken while wearing the proper undergarments.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Three notes follow the list, one InsertHelpNoteHTML call each, so any one can be moved
        ' or removed without disturbing the list above. Within the strings, txt-dkredbold and
        ' txt-dkbluebold are the only two span classes used anywhere in the module's text.
        InsertHelpNoteHTML("You <span class=""txt-dkredbold"">MUST</span> take body measurements from <span class=""txt-dkbluebold"">REAL</span> people.  The program CANNOT draft patterns for standard or generic measurement charts. These measurements are not taken in the way the program requires.", sBodyText)
        InsertHelpNoteHTML("We CANNOT help you with fitting if you do not take measurements from real people.", sBodyText)
        InsertHelpNoteHTML("Double check your measuring tape against a wooden or metal yardstick.  Tape measures can stretch out of shape over time and become inaccurate.", sBodyText)

        ' Place image
        sImageName = sImagePath & "Measurements\MeasPerson.png"
        ' The first image of the article comes from the Measurements root. The alt text given as
        ' the third argument is written separately from the file name, so renaming the file does
        ' not change the caption.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure a real person")

        ' A divider follows each image in this article except the last, and separates it from the
        ' next heading or paragraph. SendSummary.png at the end is the only image with no divider
        ' after it.
        InsertHelpImageDivider(sBodyText)

        'Heading 2
        Call InsertHelpH2("Measuring Instructions and Videos", sBodyText)

        'Body
        Call InsertHelpRow("Illustrated instructions for taking each of the required measurements can be found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.",
                            sBodyText)

        ' Place image
        sImageName = sImagePath & "Measurements\MeasTaking.png"
        ' Second image block. The assign, place and divide sequence repeats for each image, and
        ' only the file name and the alt text change between repeats.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Instructions")
        InsertHelpImageDivider(sBodyText)

        'Body
        InsertHelpRow("The <span class=""txt-dkbluebold"">MEASUREMENTS AND FIT GUIDE</span> in PDF format can be found on the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.  This guide can be printed in Adobe Reader, if desired.",
                            sBodyText)
        ' Place image
        sImageName = sImagePath & "Measurements\HelpGuide.png"
        ' The PDF guide screenshot closes the paragraph about the printed guide. Its divider comes
        ' before the videos paragraph, which is another plain InsertHelpRow.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Guide in PDF Format")
        InsertHelpImageDivider(sBodyText)

        'Body
        InsertHelpRow("To access <span class=""txt-dkbluebold"">VIDEOS</span> illustrating each measurement and how it is taken as well as marking the body and locating the waistline, click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen go to the <span class=""txt-dkbluebold"">VIDEOS</span> tab on the <span class=""txt-dkbluebold"">HELP CENTER</span> screen. Select the desired video from the list to play.",
                            sBodyText)
        ' Place image
        sImageName = sImagePath & "Measurements\pmvideos.png"
        ' The videos screenshot ends the how-to part of the article. The divider after it
        ' separates that part from the Getting Help heading that follows.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measuring Videos")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 2
        InsertHelpH2("Getting Help", sBodyText)

        ' Image and text
        InsertHelpRow("We are always available to answer your measuring and fit questions. Once you have completed your fitting garments, you can save and send us the Style Summary which will contain your measurements and settings and can include photos of you in your fit garments.", sBodyText)
        ' The two photo steps get their own list, opened and closed around them. The paragraph
        ' that follows then starts a separate list, so the two lists must each keep their own open
        ' and close calls.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To add front, back, and side view photos, if you have them, click on Measurements on the <span class=""txt-dkbluebold"">HOME</span> screen and open your measurement chart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab and open each photo and then save your measurement chart.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This paragraph falls between two lists rather than inside one, so it is placed with
        ' InsertHelpRow after the first list is closed and before the second is opened.
        InsertHelpRow("To send us your saved summary, click on <span class=""txt-dkbluebold"">STYLE CATALOG</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.",
                            sBodyText)
        ' The four steps for sending a summary are written as a bullet list, not a numbered one.
        ' MarkBodyArticle is the only sub in the module that calls CreateNumberedListRowHTML.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open the saved fit garment style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click the <span class=""txt-dkbluebold"">EMAIL</span> button on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar to open the <span class=""txt-dkbluebold"">SEND SUMMARY</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Complete the information on the <span class=""txt-dkbluebold"">SEND SUMMARY</span> screen and press the <span class=""txt-dkbluebold"">SEND</span> button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Your summary will be sent to us, and we can then begin to help you on your way to great fit!", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The two closing notes come after the send-summary list and before the two screenshots of
        ' the catalog and send screens, so the notes sit above both images.
        InsertHelpNoteHTML("You will need to save and send the summary for each fitting garment separately.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkbluebold"">We usually respond to email withing a few hours</span>.  If you do not hear from us within 24 hours, we likely did not receive your email.", sBodyText)

        ' Place image
        sImageName = sImagePath & "Measurements\StyleSummary.png"
        ' StyleSummary.png gets a divider. SendSummary.png, placed next, is the last image of the
        ' article and has none.
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Summary on Style Catalog Screen")
        InsertHelpImageDivider(sBodyText)

        ' Place image
        sImageName = sImagePath & "Measurements\SendSummary.png"
        ' Last call of the article. Anything added after it would follow the send-summary image
        ' directly unless an InsertHelpImageDivider call is inserted first.
        PlaceArticleImageBelow(sBodyText, sImageName, "Send Summary")

    End Sub

    ''' <summary>
    ''' This is the women's measuring article. Its images come from the women folder, and the
    ''' overview image is VELROVEXMeasures.png. The FENTEVEX and BLB articles repeat much of this text and
    ''' reuse the same images, so a wording or image change here usually needs the same change
    ''' there. Module type and gbPrintDoc decide which optional sections appear.
    ''' </summary>
    Friend Sub VELROVEXMeasuresArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Taking Measurements", sBodyText)
        ' Image and text
        InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.",
                      sBodyText)
        ' Six opening bullets. FENTEVEX and BLB carry the same six. CYVERA drops the undergarments
        ' bullet, and VELSANIA rewords the first bullet for a child and also drops undergarments.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The three paragraphs are separate InsertHelpRow calls made after the list is closed, so
        ' they are not part of the bullet list. The last one points the reader to the MEASUREMENTS
        ' screen.
        InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

        ' Place image
        If Not gbPrintDoc Then
            ' The overview image is the only content before the Measurements heading that depends
            ' on gbPrintDoc. In print mode the H2 heading follows the last paragraph with no image
            ' or divider between them.
            sImageName = sImagePath & "Measurements\VELROVEXMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Heading level 2
        InsertHelpH2("Measurements", sBodyText)

        ' Heading level 3
        InsertHelpH3("Chest Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Chest section with four bullets, including the side-seam placement bullet tied to bra
        ' cup size. FENTEVEX and BLB carry the same four. VELSANIA and CYVERA keep only two.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Chest.png"
        ' The women folder name is part of the relative path, so FENTEVEX and BLB showing the same file
        ' means they point at this exact image.
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        ' Each measurement section ends with a divider after its image. The next InsertHelpH3 call
        ' therefore always starts after a divider, apart from the bra cup sections, which follow a
        ' bullet list.
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Center Back Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Center Back section with seven bullets. The last bullet, which says the program will not
        ' accept a center back shorter than center front, appears only in this article. FENTEVEX,
        ' BLB and CYVERA stop at six, and VELSANIA also leaves out the center front comparison.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The program will NOT allow a center back length shorter than the center front length.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Cb.png"
        ' The women-folder Cb.png is also placed by FENTEVEX and BLB. The children and men folders
        ' each have their own Cb.png, used by VELSANIA and CYVERA.
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Width", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Width with eight bullets, the same count as FENTEVEX and BLB. CYVERA keeps
        ' seven, without the dowager hump bullet, and VELSANIA keeps four.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders And neck with age, muscular development from weight training Or swimming, And weight gain. Weight adds padding to the back shoulders, the back of the neck area And the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BWidth.png"
        ' The divider after BWidth.png comes before the module check. It is therefore always
        ' present, whether the gated slope section follows or the Neck heading comes next.
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        ' Only this article gates Back Shoulder Slope on the module type, and it shows the section
        ' only for WOMENS_SPT. The children's, FENTEVEX, men's and BLB articles always include the same
        ' section. Keep the check here if the sections are reordered, so other women's modules
        ' still skip it.
        If udtGlobal.CameoModule = sys_MODULE_TYPE.WOMENS_SPT Then
            ' Heading level 3
            InsertHelpH3("Back Shoulder Slope", sBodyText)
            ' Image and text
            CreateBulletListRowHTML(sColSpan, sBodyText)
            ' Inside the WOMENS_SPT branch the slope section has the usual heading, two bullets,
            ' image and divider. Its divider is inside the If, so skipping the branch adds no
            ' second divider, and Neck follows the width divider directly.
            AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\women\BSlope.png"
            ' The women-folder BSlope.png placed here is the same file that FENTEVEX and BLB place
            ' without any condition.
            PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")
            InsertHelpImageDivider(sBodyText)
        End If
        ' Heading level 3
        InsertHelpH3("Neck Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Neck with three bullets, including the 13 inch average figure that only the women-folder
        ' articles carry. VELSANIA and CYVERA list just the first and last of these bullets.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Neck.png"
        ' Neck.png, like every section image in this sub after the overview, is read from the
        ' women subfolder of Measurements.
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Waist Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist with eight bullets naming dresses, blouses, jackets, jumpsuits and sheaths, plus
        ' both dart-size bullets. CYVERA rewords these for shirts, pants and torso darts. VELSANIA
        ' keeps six bullets and has no dart bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        ' This chest-to-waist dart bullet repeats the second chest bullet word for word. Editing
        ' one copy without the other leaves the two sections contradicting each other.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Hip Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Hip with four bullets, the same text in VELROVEX, VELSANIA, FENTEVEX and BLB. CYVERA's
        ' third bullet names only pants darts.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Crotch Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Crotch Length has the same three bullets in all five measuring articles. Only the folder
        ' in the image path differs between them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Shoulder to Wrist", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Shoulder to Wrist has the same two bullets in all five measuring articles. Only the
        ' image folder changes.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\ShWrist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bicep Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bicep with four bullets, including the greyed-out armhole depth note, which FENTEVEX and
        ' BLB also carry. CYVERA keeps only the first three.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Height", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Height with two bullets, the same as FENTEVEX and CYVERA. In this article Height comes
        ' before the two bust sections, not at the end as in VELSANIA and CYVERA.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Depth", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Depth and Bust Point are required sections here and in FENTEVEX, placed between
        ' Height and Bra Cup Size. Each has two bullets and its own image and divider.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Depth is taken from the shoulder at the neck intersection to the apex of the bust.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the vertical position of the darts points is located.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustDepth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Depth")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Point", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Point has the same layout as Bust Depth above: heading, two bullets, image and
        ' divider. The caption passed with its image reads Bust Point to Bust Point, not the
        ' heading text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Point is taken from bust apex to bust apex.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the horizontal position of the dart points is locatedl", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustPt.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point to Bust Point")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bra Cup Size", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bra Cup Size has six bullets and no image of its own. The H4 Underbust subsection that
        ' follows provides both images for this part of the article.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size for C cup and higher and decrease for the A cup.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        ' Only this copy of the next-size bullet adds a library qualifier after the DD and DDD
        ' example. The copies in FENTEVEX, BLB and BraCupArticle end at the example.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F in the Women's Daywear Library.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Heading level 4
        InsertHelpH4("Underbust Measurement", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The underbust subsection sits under Bra Cup Size at H4. Its three bullets point the
        ' reader to the chart image placed after the underbust image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust Measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
        ' In this article a divider separates the underbust image from the cup size chart. FENTEVEX and
        ' BLB place the two images back to back with no divider between them.
        InsertHelpImageDivider(sBodyText)

        ' Place Image
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        ' The chart sits directly in the Measurements folder, not in women. The same file is shown
        ' by VELROVEX, FENTEVEX, BLB and BraCupArticle, so replacing it changes all four.
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
        InsertHelpImageDivider(sBodyText)

        ' Print mode skips the whole Optional Data section, so the printed article ends with the
        ' bra cup chart and its divider. On screen the section closes the article with
        ' OptionalMeasures.png and no trailing divider.
        If Not gbPrintDoc Then
            ' Heading level 2
            InsertHelpH2("Optional Data", sBodyText)
            ' Image and text
            InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
            ' The two paragraphs come before the bullet list. This article's first bullet adds
            ' "and save it with a measurement chart", which the other four measuring articles
            ' leave out.
            InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data and save it with a measurement chart, click on <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\OptionalMeasures.png"
            ' OptionalMeasures.png is shared with FENTEVEX and BLB. The children's and men's articles
            ' use CYVERAOptionalMeasures.png instead.
            PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
        End If

    End Sub

    ''' <summary>
    ''' This is the children's measuring article. Images come from the children folder, and the
    ''' overview image is VELSANIAMeasures.png. It has no bicep, bust or bra sections. Back Shoulder
    ''' Slope is shown with no module check. gbPrintDoc drops only the overview image and the
    ''' Optional Data section.
    ''' </summary>
    Friend Sub VELSANIAMeasuresArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Taking Measurements", sBodyText)
        ' Image and text
        InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.",
                      sBodyText)
        ' Five opening bullets written for measuring a child, with no undergarments bullet. The
        ' paragraphs after the list say "The body measurements" where the other articles say "Your
        ' body measurements".
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If taking measurement on a child, take the measurements from the larger side of the body to make the first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To test the measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. The body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. The real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

        ' Place image
        If Not gbPrintDoc Then
            ' VELSANIAMeasures.png is read from the Measurements root. Every section image below
            ' comes from the children subfolder.
            sImageName = sImagePath & "Measurements\VELSANIAMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Heading level 2
        InsertHelpH2("Measurements", sBodyText)

        ' Heading level 3
        InsertHelpH3("Chest Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Chest with two bullets only: no dart bullet and no side-seam bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Center Back Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Center Back with five bullets, without the center front comparison that the other four
        ' measuring articles include.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Width", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Width with four bullets. Only this copy of the shoulder point bullet names
        ' the Marking the Body Locations article.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described in Marking the Body Locations.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Slope", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The slope section uses the children-folder BSlope.png. Its two bullets match every other
        ' copy in the module.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\BSlope.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Neck Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Neck with two bullets. The adult average figure given in the women-folder articles is
        ' left out.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Waist Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist with six bullets. The garment list is cut to all garments with waistline seams and
        ' both dart-size bullets are absent, although the hip section below still carries the
        ' waist-to-hip dart bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all garments with waistline seams.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Hip Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Hip with the same four bullets as the women-folder articles, including the skirt and
        ' pants dart bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Crotch Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Crotch Length repeats the shared three bullets. Only the children folder in the image
        ' path sets it apart.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Shoulder to Wrist", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Shoulder to Wrist repeats the shared two bullets with the children-folder image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\ShWrist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Height", sBodyText)
        ' Text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Height is the only section in the module with three bullets. Its middle bullet, on
        ' entering height as total inches or centimeters, appears nowhere else.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height should be entered as total inches or centimeters.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\children\Height.png"
        ' Height is the last measurement section here. In print mode its divider ends the article,
        ' because only the Optional Data section follows.
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

        ' When not printing, the Optional Data section closes the article. Its three bullets have
        ' the same wording as FENTEVEX's, CYVERA's and BLB's.
        If Not gbPrintDoc Then
            ' Heading level 2
            InsertHelpH2("Optional Data", sBodyText)
            ' Image and text
            InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
            InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\CYVERAOptionalMeasures.png"
            ' Final image of the article, with no divider after it.
            PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
        End If

    End Sub

    ''' <summary>
    ''' Builds a measuring article that takes every section image from the women folder and shares
    ''' most of its text with VELROVEXMeasuresArticle. It differs in a six-bullet Center Back list
    ''' and in carrying the Bust Depth and Bust Point sections without a module condition. It also
    ''' gives its bra cup next-size example without the library qualifier. gbPrintDoc removes only
    ''' the overview image and the Optional Data section, so the printed article ends after the bra
    ''' cup chart's divider.
    ''' </summary>
    Friend Sub FENTEVEXMeasuresArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Taking Measurements", sBodyText)
        ' Image and text
        InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.",
                      sBodyText)
        ' The six opening bullets and the three paragraphs after them match VELROVEX and BLB, so
        ' any wording change here usually has two other copies to update.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

        ' Place image
        If Not gbPrintDoc Then
            ' This reuses the women's overview image rather than a file named for this article. A
            ' change to VELROVEXMeasures.png shows up in both articles.
            sImageName = sImagePath & "Measurements\VELROVEXMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Heading level 2
        InsertHelpH2("Measurements", sBodyText)

        ' Heading level 3
        InsertHelpH3("Chest Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Chest with the same four bullets as VELROVEX and BLB, including side-seam placement by
        ' bra cup size.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Center Back Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Center Back with six bullets. The bullet saying the program refuses a center back
        ' shorter than center front is not part of this copy.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement.  Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Width", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Width with eight bullets, the same list as VELROVEX and BLB.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Slope", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' This slope section has no module check, unlike the gated one in VELROVEXMeasuresArticle.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
        ' Second slope bullet, giving the same 1 to 1.5 inch range that every other slope section
        ' states.
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BSlope.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Neck Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Neck with three bullets, including the 13 inch average figure.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Waist Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist with eight bullets identical to VELROVEX's, including both dart-size bullets.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Hip Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Hip with the same four bullets as the other women-folder articles.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Crotch Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Crotch Length with the shared three bullets and the women-folder image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Shoulder to Wrist", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Shoulder to Wrist with the shared two bullets and the women-folder image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\ShWrist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bicep Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bicep with all four bullets, including the greyed-out armhole depth note that CYVERA
        ' leaves out.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Height", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Height with two bullets, placed before the bust sections as in VELROVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Depth", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Depth and Bust Point are required sections here. BLB places the same text and the
        ' same women-folder images under its optional heading.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Depth is taken from the shoulder at the neck intersection to the apex of the bust.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the vertical position of the darts points is located.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustDepth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Depth")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Point", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Point with two bullets and its own image and divider, in the same position as in
        ' VELROVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Point is taken from bust apex to bust apex.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the horizontal position of the dart points is locatedl", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustPT.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point to Bust POint")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bra Cup Size", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bra Cup Size with six bullets and no image. The Underbust H4 that follows supplies both
        ' images for the section.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        ' Here the centre front bullet states a flat increase per cup size. VELROVEX words the same
        ' rule with its C-cup and A-cup cases, so keep the two in mind together when editing.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inches (1 cm) per cup size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        ' The next-size bullet ends at the DD and DDD example, as in BLB and BraCupArticle.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Heading level 4
        InsertHelpH4("Underbust Measurement", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Underbust subsection with three bullets pointing the reader to the chart placed after
        ' the underbust image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")

        ' Place Image
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
        ' In print mode this divider is the last element of the article, because the Optional Data
        ' section below is the only content left.
        InsertHelpImageDivider(sBodyText)


        ' Optional Data is the only section left to gbPrintDoc here. Its wording matches VELSANIA,
        ' CYVERA and BLB, and it shares OptionalMeasures.png with VELROVEX and BLB.
        If Not gbPrintDoc Then
            ' Heading level 2
            InsertHelpH2("Optional Data", sBodyText)
            ' Image and text
            InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
            InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\OptionalMeasures.png"
            ' This is the last image, with no divider after it. It is shared with VELROVEX and BLB.
            PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
        End If

    End Sub

    ''' <summary>
    ''' Builds a measuring article whose section images all come from the men folder. It covers
    ''' Chest through Height and has no bust or bra sections. Its bullets are reworded for shirts,
    ''' pants and torso darts where the women-folder articles name skirts, blouses and sheaths.
    ''' gbPrintDoc removes only the overview image and the Optional Data section, so the printed
    ''' article ends with the Height divider.
    ''' </summary>
    Friend Sub CYVERAMeasuresArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Taking Measurements", sBodyText)
        ' Image and text
        InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.",
                      sBodyText)
        ' Five opening bullets. The undergarments bullet found in VELROVEX, FENTEVEX and BLB is
        ' left out.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)

        ' Place image
        If Not gbPrintDoc Then
            ' The overview image is read from the Measurements root. Every section image below
            ' comes from the men folder.
            sImageName = sImagePath & "Measurements\CYVERAMeasures.png.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
            InsertHelpImageDivider(sBodyText)
        End If

        ' Heading level 2
        InsertHelpH2("Measurements", sBodyText)

        ' Heading level 3
        InsertHelpH3("Chest Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Chest with two bullets. The first one describes the crossing point as the nipples rather
        ' than the bust points.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the nipples, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Center Back Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Center Back with six bullets, including the center front comparison. The last bullet
        ' mentions pants only.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement. Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Width", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Width with seven bullets: the women-folder list without the dowager hump
        ' bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Slope", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The slope section uses men\BSlope.png with the same two bullets as every other copy.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\BSlope.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Neck Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Neck with two bullets and no average figure.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Waist Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist with eight bullets, like the women-folder articles. This copy names shirts,
        ' jackets and jumpsuits, a Pant Waist Circumference setting, torso darts, and pants darts
        ' only.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference is used for all garments with waistline seams, shirts, jackets, and jumpsuits.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference determines the initial waist circumference for pants.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant Waist Circumference setting can be used to increase or decrease the pant waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the torso darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Hip Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Hip with four bullets. The dart bullet names pants waist darts only.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Crotch Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Crotch Length keeps the shared three bullets word for word, including bodysuits,
        ' leotards and swimwear.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Shoulder to Wrist", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Shoulder to Wrist with the shared two bullets and the men-folder image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\ShWrist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bicep Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bicep with three bullets. The greyed-out armhole depth bullet that ends the women-folder
        ' copies is not here.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Height", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Height with the same two bullets as VELROVEX and FENTEVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height is also used to set some of the initial default settings and the upper and lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\men\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        ' When gbPrintDoc is True this divider is the last element of the article.
        InsertHelpImageDivider(sBodyText)

        ' When not printing, Optional Data closes the article with the same bullets as VELSANIA.
        If Not gbPrintDoc Then
            ' Heading level 2
            InsertHelpH2("Optional Data", sBodyText)
            ' Image and text
            InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
            InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\CYVERAOptionalMeasures.png"
            ' This is the same CYVERAOptionalMeasures.png the children's article shows. It is the
            ' final image, so no divider follows.
            PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
        End If

    End Sub

    ''' <summary>
    ''' Builds a measuring article in two parts. The required part follows FENTEVEX's section order
    ''' from Chest through the bra cup chart, using the same women-folder images, but leaves out
    ''' Bust Depth and Bust Point. An Optional Bra Measurements part then adds seven sections, each
    ''' heading marked (Optional). Only the overview image and the closing Optional Data section
    ''' depend on gbPrintDoc, so the printed article still includes every optional bra section and
    ''' ends with the Bust Radius divider.
    ''' </summary>
    Friend Sub BLBMeasuresArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Taking Measurements", sBodyText)
        ' Image and text
        InsertHelpRow("This article will guide you in taking the measurements needed to draft custom fit patterns in your program.",
                      sBodyText)
        ' The six opening bullets match VELROVEX and FENTEVEX.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements from the larger side of the body to make your first fit garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure to wear proper undergarments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Try not to worry about the actual measurements. The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To test your measurements, once you have taken a reasonable set of measurements, construct the fitting garment as described in the Drafting Fit Garments article.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> attempt to guess at measurement or settings changes until after trying on your fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Contact our support staff if you have any questions on measurements and fit.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements. Your body measurements are just a place to start the fitting process.", sBodyText)
        InsertHelpRow("Remember that the goal is to create custom fit patterns that are pleasing to wear. Your real body measurements and the design and fit settings may need to be adjusted to create the most pleasing fit.", sBodyText)
        InsertHelpRow("Once you have taken your measurements, Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen to enter and save your body measurement chart.", sBodyText)
        ' Place image

        If Not gbPrintDoc Then
            ' BLBMeasures.png is this article's own overview image, whereas FENTEVEX reuses
            ' VELROVEXMeasures.png.
            sImageName = sImagePath & "Measurements\BLBMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
            InsertHelpImageDivider(sBodyText)
        End If


        ' Heading level 2
        InsertHelpH2("Measurements", sBodyText)

        ' Heading level 3
        InsertHelpH3("Chest Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Chest with the same four bullets as VELROVEX and FENTEVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Chest Circumference is measured around the fullest part of the chest, crossing the bust points, and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style choices will increase or decrease this measurement on the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Placement of the sideseam at the armhole and waistline will vary depending upon the bust cup size as determined by a comparison of the chest circumference and bra cup size. The side/arm point and side/waist point settings can be used to move the sideseam forward or backward as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Chest.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Chest Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Center Back Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Center Back with six bullets, the same count as FENTEVEX's.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is measured from the protruding bone at the top of the spine to the natural parallel waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to hold the head erect when taking this measurement.  Bending the head forward will increase the measurement artificially.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pit of the neck at center front and is always lower than the top of the back of the spine. Therefore, the Center Front Length <span class=""txt-dkredbold"">MUST</span> always be about 1.5 inches (4 cm) shorter than the Center Back Length. If it is not, you are measuring incorrectly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length is drawn from the waist up to the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline depth setting will change this measurement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Back Length measurement does not affect pants or skirts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Cb.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Back Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Width", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Width with eight bullets, matching VELROVEX and FENTEVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width is measured from shoulder point to shoulder point straight across the back of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder points <span class=""txt-dkredbold"">MUST</span> be marked correctly as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Width should be between 0.5 inches (1.25 cm) and 2 inches (5 cm) longer than the Front Shoulder Width.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with rounded backs or shoulders will have a much larger difference between the front and back shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "People with dowager hump may also have a larger difference between the back and front shoulder widths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the front and back shoulder widths will influence the size of the back shoulder dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width will influence the shape of the back armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder width may be more than 1 inch (2.5 cm) wider than the front shoulder width due to curving of the shoulders and neck with age, muscular development from weight training or swimming, and weight gain. Weight adds padding to the back shoulders, the back of the neck area and the circumference of the neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BWidth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Width")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Back Shoulder Slope", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Back Shoulder Slope with the shared two bullets and the women-folder image, placed with
        ' no condition.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Back Shoulder Slope is measured from the shoulder point to the waist.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is usually 1 inch (2.5 cm) to 1.5 inches (4 cm) longer than center back.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BSlope.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Slope")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Neck Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Neck with three bullets, including the 13 inch average.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Neck Circumference measurement is taken high up around the middle of the neck - not at the base.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement will be approximately 13 inches (33 cm) for the average woman.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline style, neckline width and neckline depth settings will change this measurement on the styled patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Neck.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neck Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Waist Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist with eight bullets, including both dart-size bullets.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Waist Circumference measurement is taken around the natural waist and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference is used for all dresses with waistline seams, blouses, jackets, jumpsuits, and sheaths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Circumference determines the initial waist circumference for pants and skirts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pant/Skirt Waist Circumference setting can be used to increase or decrease the pant and skirt waistlines after the center and side drop settings have been applied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline location will be about 1 inch (2.5 cm) above the navel as previously described.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the chest and waist circumference measurements will determine the size of the blouse, dress, jacket, jumpsuit, and sheath waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\waist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Waist Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Hip Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Hip with the four bullets shared by the women-folder articles.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference is measured around the hip at its fullest point and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On garments with straight sideseams, the circumference around the patterns is drafted using the larger of the chest, waist, or hip circumference measurements so that the garment will go around the largest part of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The difference between the waist and hip circumference measurements will determine the size of the skirt and pants waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease and style selections will change the measured waistline on the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\hip.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Hip Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Crotch Length", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Crotch Length with the shared three bullets.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Crotch Length is measured from the center front at the natural waistline through the legs to the center back at the natural waistline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the front/back split for the pants and the depth of the pant crotch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is also used to draft bodysuits, leotards, and swimwear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\CrotchLength.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Shoulder to Wrist", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Shoulder to Wrist with the shared two bullets.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Shoulder to Wrist measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement is used to determine the length of sleeves from the sleeve cap to the hem at wrist.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\ShWrist.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder to Wrist")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bicep Circumference", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bicep with all four bullets, including the greyed-out armhole depth note.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bicep Circumference measurement is taken around the fullest part of the bicep with the arm bent and the hand fisted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For asymmetrical figures, take the measurement on the larger side of your body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For large bicep measurements: In sleeves with a smooth cap, the armhole depth may be lowered, and the cap may be flattened to create a sleeve wide enough to go around the bicep.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the armhole depth setting may be greyed out to prevent you from making additional armhole depth adjustments that would distort side bust darts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Bicep.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bicep Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Height", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Height with two bullets. In this article it is followed directly by Bra Cup Size,
        ' because the bust sections are moved to the optional part.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter your height as measured from the top of your head to the bottom of your feet without shoes on.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Height Is also used to set some of the initial default settings And the upper And lower limits in some drop-down boxes.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\Height.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Height")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bra Cup Size", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bra Cup Size with six bullets and no image. The per-cup bullet gives the same flat rule
        ' as FENTEVEX and BraCupArticle.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Heading level 4
        InsertHelpH4("Underbust Measurement", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Underbust subsection at H4 with three bullets. Its images follow below, placed back to
        ' back.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        ' As in FENTEVEX, the underbust image and the chart follow each other without a divider, and a
        ' single divider closes the pair.
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")
        ' Place Image
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
        InsertHelpImageDivider(sBodyText)

        ' The optional bra part opens with its own H2 and three paragraphs. It has no gbPrintDoc
        ' check, so it appears in both printed and on-screen output.
        InsertHelpH2("Optional Bra Measurements", sBodyText)
        InsertHelpRow("The following measurements are optional measurements for drafting bras.", sBodyText)
        InsertHelpRow("We highly recommend that you take the required measurements and calculate the optional bra measurements to create your first bra fit garment.", sBodyText)
        InsertHelpRow("After trying on your fit garment, adjust the measurements as needed. If you find that you need a more refined fit, enter one or more of the optional measurements.", sBodyText)
        ' Heading level 3
        InsertHelpH3("Bra Bust Circumferences (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bra Bust Circumference with two bullets and BraBust.png. It shares the best-fitting-bra
        ' instruction with Bra Bust Point, Bust Mound and Bust Radius.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Bust Circumference is taken around the fullest part of the bust following the contours of the breasts and parallel to the floor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while wearing your best fitting bra.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BraBust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Circumference")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bra Bust Point (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bra Bust Point with two bullets. It is measured from center front to the nipple, while
        ' Bust Point below runs apex to apex.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Bust Point is taken from the center front at the breast bone over the curve of the breast to the nipple.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while wearing your best fitting bra.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BraBustPt.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Bust Point")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Depth (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Depth and Bust Point appear in this article only as optional measurements. They
        ' reuse the women's BustDepth and BustPT images, so those files serve both VELROVEX or FENTEVEX and
        ' this article.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Depth is taken from the shoulder at the neck intersection to the apex of the bust.", sBodyText)
        ' Second bust depth bullet, the same vertical dart point rule given in VELROVEX and
        ' FENTEVEX.
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the vertical position of the darts points is located.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustDepth.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Depth")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Point (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Point carries its bullets under a heading marked optional, with the women-folder
        ' image shared with the required sections elsewhere.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Point is taken from bust apex to bust apex.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement determines where the horizontal position of the dart points is located.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustPT.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point to Bust Point")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Mound (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Mound with two bullets, measured while bending over in the best fitting bra. It
        ' uses BustMound.png.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Mound is taken from the breastbone at center front (between the breasts) around the fullest part of the breast and across the nipple to the side of the body where the breast flesh ends.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustMound.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Mound")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Curve (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Curve is the only optional section with three bullets and the only one measured
        ' without a bra.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Curve is taken from the center front at the breast bone around and under the breast to sideseam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement can be the measurement of the desired underwire.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken without a bra on.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustCurve.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Curve")
        InsertHelpImageDivider(sBodyText)

        ' Heading level 3
        InsertHelpH3("Bust Radius (Optional)", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Bust Radius with two bullets. It is the last optional section, and its divider ends the
        ' article in print mode.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bust Radius is taken from the ribcage directly under the breast over the bust mound to the apex of the breast.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\BustRadius.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Radius")
        InsertHelpImageDivider(sBodyText)

        ' When not printing, the article ends with the Optional Data section and
        ' OptionalMeasures.png, with no trailing divider.
        If Not gbPrintDoc Then
            ' Heading level 2
            InsertHelpH2("Optional Data", sBodyText)
            ' Image and text
            InsertHelpRow("The software provides the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
            InsertHelpRow("Data entered on the MEASUREMENTS screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on MEASUREMENTS on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            ' Place Image
            sImageName = sImagePath & "Measurements\OptionalMeasures.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Optional Measurements")
        End If

    End Sub

    ''' <summary>
    ''' Builds a standalone bra cup article. It has the same six bullets as BLB's bra cup section
    ''' and an underbust subsection at H3, where the measuring articles use H4. It ends with two
    ''' images placed back to back and uses no divider at all. It reads neither gbPrintDoc nor
    ''' udtGlobal.CameoModule and always uses the women folder's UnderBust.png, whatever module is
    ''' active.
    ''' </summary>
    Friend Sub BraCupArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Bra Cup Size", sBodyText)

        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The six bullets give the flat 3/8 inch per cup rule and the DD and DDD example without a
        ' library qualifier.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Bra Cup Size Is used to determine the amount of fabric needed to cover the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the bra cup size increases, the side bust dart will increase to provide more room for the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The center front length will increase 3/8 inch (1 cm) per cup size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The width across the front bodice will increase and the width across the back bodice will decrease. Bra cup size DOES NOT change the overall chest circumference only the division between the front and back bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the size of the side bust dart increases, additional ease will be drafted across the front bodice at the bust point location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you do not see the specific bra cup size letter that you usually purchase, select the next largest size. For example, a DD would be E and DDD would be F.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Heading level 3
        InsertHelpH3("Underbust Measurement", sBodyText)
        ' Image and text
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Underbust subsection with three bullets pointing the reader to the chart that ends the
        ' article.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unsure how to determine the best cup size, measure around the rib cage directly under the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Subtract this measurement from your chest circumference measurement and compare to the chart below.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Underbust measurement can be entered and saved with the chart on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\women\UnderBust.png"
        ' The underbust image is followed directly by the chart, with no divider between them.
        PlaceArticleImageBelow(sBodyText, sImageName, "Underbust Circumference")

        ' Place Image
        sImageName = sImagePath & "Measurements\bracupsizechart.png"
        ' The cup size chart is the last element, and no divider follows it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Bra Cup Size Chart")
    End Sub

    ''' <summary>
    ''' Builds the standalone Optional Data article: two paragraphs, four bullets and one image.
    ''' Compared with the Optional Data sections inside the measuring articles, it adds a bullet
    ''' about custom measurements and uses OptionalData.png instead of OptionalMeasures.png or
    ''' CYVERAOptionalMeasures.png. It is not gated by gbPrintDoc.
    ''' </summary>
    Friend Sub OptionalDataArticle(ByRef sBodyText As String)

        ' Heading level 1
        InsertHelpH1("Optional Data", sBodyText)

        ' Image and text
        InsertHelpRow("The Cameo programs provide the ability to enter and save additional measurements that can be used as a reference for making design and fit settings.", sBodyText)
        ' This paragraph writes Measurements in mixed case, where the sections inside the
        ' measuring articles write MEASUREMENTS in capitals.
        InsertHelpRow("Data entered on the Measurements screen <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab is not used directly by the program and will not affect how the patterns draft.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Four bullets. The last one, about adding custom measurements, appears only in this
        ' article.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To enter optional data, click on Measurements on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "There are several pre-set measurements that you can use as desired. Pre-set measurements will vary among the Cameo programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also enter and save additional custom measurements as desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Place Image
        sImageName = sImagePath & "Measurements\OptionalData.png"
        ' The article's only image, with no divider after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Optional Data")

    End Sub

    ''' <summary>
    ''' Builds the body-marking article: a numbered list for marking the centers and shoulders with
    ''' two notes and an image, then a numbered list for finding the waistline with a second image.
    ''' Both image file names start with one letter chosen from udtGlobal.CameoModule, so each
    ''' module shows its own pair of images while the text stays the same.
    ''' </summary>
    Friend Sub MarkBodyArticle(ByRef sBodyText As String)

        ' Set correct cameo module letter
        Dim sModule As String

        ' Picks the image prefix letter. MENS gives M, CHILDRENS gives C, and every other module
        ' type, WOMENS_SPT included, falls to Case Else and gives W. Case Else ensures sModule is
        ' always assigned before it is used below.
        Select Case udtGlobal.CameoModule
            Case sys_MODULE_TYPE.MENS
                ' Example: with MENS the two images resolve to Measurements\MMarkBody.png and
                ' Measurements\MLocateWaist.png under sImagePath.
                sModule = "M"
            Case sys_MODULE_TYPE.CHILDRENS
                sModule = "C"
            Case Else
                ' Any module type added later also lands here, so it shows the W images unless it
                ' gets its own Case.
                sModule = "W"
        End Select

        ' Heading level 1
        InsertHelpH1("Marking the Body", sBodyText)

        ' Heading level 2
        InsertHelpH2("Locate Centers and Shoulders", sBodyText)

        ' Numbered list
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' CreateNumberedListRowHTML receives True and the shared column span. Both numbered lists
        ' in this article pass the same arguments, and each list is closed with
        ' EndNumberedListRowHTML before the next element.
        AppendNumberedListItemHTML("Mark the center front at the neck base on top of the wish bone.", sBodyText)
        AppendNumberedListItemHTML("Mark the center back at neck base at the top of the spine.", sBodyText)
        AppendNumberedListItemHTML("Raise your arm about shoulder high and rotate forward.", sBodyText)
        AppendNumberedListItemHTML("The muscles on top of the shoulder separate and reveal a hollow just behind the shoulder bone.", sBodyText)
        AppendNumberedListItemHTML("Mark the top of the shoulder bone just forward of the hollow.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Note
        InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck is <span class=""txt-dkredbold"">ALWAYS LOWER</span> than the <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine.", sBodyText)
        InsertHelpNoteHTML("The <span class=""txt-dkbluebold"">CENTER BACK</span> at the top of the spine is <span class=""txt-dkredbold"">ALWAYS HIGHER</span> than the <span class=""txt-dkbluebold"">CENTER FRONT</span> at the base of the neck.", sBodyText)

        ' Image
        sImageName = sImagePath & "Measurements\" & sModule & "MarkBody.png"
        ' The prefix letter is joined directly to the file name with no separator. Example: W
        ' gives Measurements\WMarkBody.png.
        PlaceArticleImageBelow(sBodyText, sImageName, "Mark Shoulder Points and CF and CB at Neck")
        ' This divider separates the marking image from the waistline heading. It is the only
        ' divider in this article.
        InsertHelpImageDivider(sBodyText)

        ' Heading level 2
        InsertHelpH2("Locate the Waistline", sBodyText)

        ' Numbered list
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Eight numbered steps for the waistline. The widths in the first step are written in both
        ' inches and centimeters inside the same item.
        AppendNumberedListItemHTML("To locate the natural waistline, fasten elastic snugly around the waist. 3/8 inch (1 cm) to 1/2 inch (1.25 cm) wide elastic works best.", sBodyText)
        AppendNumberedListItemHTML("Bend from side to side so that the elastic finds the smallest indentation between the bustline and hip line Or have someone look at you from behind.", sBodyText)
        AppendNumberedListItemHTML("Once you have located the natural waistline, adjust the elastic so that it is parallel to the floor around the body.", sBodyText)
        AppendNumberedListItemHTML("The parallel natural waistline will likely be approximately 1 inch (2.5 cm) above the navel.", sBodyText)
        ' This step and the one after it carry the parallel-to-the-floor rule. The first one is
        ' emphasised with the txt-dkredbold class.
        AppendNumberedListItemHTML("Placement of the elastic <span class=""txt-dkredbold"">MUST</span> be parallel to the floor all around the body For upper body measurements.", sBodyText)
        AppendNumberedListItemHTML("This location will NOT feel natural, but it is crucial that you locate the waistline correctly and parallel to the floor.", sBodyText)
        AppendNumberedListItemHTML("It is usually easier to locate the waistline by looking at the back of the body.", sBodyText)
        AppendNumberedListItemHTML("If necessary, use tape to hold the elastic level.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Image
        sImageName = sImagePath & "Measurements\" & sModule & "LocateWaist.png"
        ' Final image, using the same prefix letter as the marking image. Example: with CHILDRENS
        ' it is Measurements\CLocateWaist.png. No divider follows.
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Natural Waistline")

    End Sub


End Module
