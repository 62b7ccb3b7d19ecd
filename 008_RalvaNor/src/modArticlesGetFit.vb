''' <summary>
''' Builds the help-center articles on measuring, drafting and sewing fit garments, fit photos, fit
''' support and fit defaults. Each Friend Sub takes the article body string ByRef and passes it, in
''' reading order, to the shared help helpers: headings, text rows, notes, bullet rows, dividers and
''' images. Every bullet item is written between a CreateBulletListRowHTML call and its matching
''' EndBulletListRowHTML call. Each image is placed by first assigning a full path to the module
''' field sImageName and then handing it to PlaceArticleImageBelow. Paths join the read-only root
''' sImagePath, fixed once from gsSystemPath, to a folder and file name, and the drafting articles
''' first choose a folder into sImageSubPath, some of them by testing udtGlobal.CameoModule. Because
''' both fields are shared module state, each method assigns them before reading them and relies on
''' no value left by an earlier article.
''' </summary>
Module modArticlesGetFit
	''' <summary>
	''' Root of every image path in this module. It ends in a backslash, so the relative parts
	''' joined to it must not start with one. As a ReadOnly module field with an initializer, it is
	''' computed once, when the module's shared fields are initialized, so gsSystemPath must already
	''' hold its final value by then; later changes to gsSystemPath are not seen here. Example: with
	''' gsSystemPath = "D:\App" this holds "D:\App\Help\Images\", and joining
	''' "LIB\FinallyItFits.png" gives "D:\App\Help\Images\LIB\FinallyItFits.png". If gsSystemPath
	''' already ended in a backslash, the result would contain a doubled one.
	''' </summary>
	Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
	''' <summary>
	''' The only value passed as the first argument to CreateBulletListRowHTML anywhere in this
	''' module, so every bullet row in every article gets the same setting, and editing it here
	''' changes them all at once. It is held as the text "3", not as a number, and reaches the
	''' helper in that form.
	''' </summary>
	Private ReadOnly sColSpan As String = "3"
	''' <summary>
	''' Holds the full path of the image about to be placed. Every PlaceArticleImageBelow call in
	''' the module is preceded by a fresh assignment to this field in the same method, so no value
	''' carries over from one article to the next. Being a module field, it is shared by all calls
	''' rather than local to one, and the value seen by the helper is whatever the line just before
	''' it assigned.
	''' </summary>
	Private sImageName As String
	''' <summary>
	''' Folder prefix ending in a backslash, set at the start of each drafting article to sImagePath
	''' plus an Articles\DraftFitGarments subfolder. Images that differ per garment folder are built
	''' from it, while the screenshots common to all drafting articles are built from sImagePath
	''' directly. Only the methods that assign it first go on to read it, so any new method that
	''' uses it must set it before its first image, or it would pick up the folder left by whichever
	''' article ran last.
	''' </summary>
	Private sImageSubPath As String

	''' <summary>
	''' Short landing article made of a heading, three text rows and one closing image with an empty
	''' caption. The third row carries inline span markup written with doubled quotes, which is how
	''' a VB string literal holds a quote character, so the helper receives class="txt-dkbluebold"
	''' with single quote marks.
	''' </summary>
	Friend Sub Measurements(ByRef sBodyText As String)
		InsertHelpH1("Measurements", sBodyText)
		InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements must first be taken.", sBodyText)
		InsertHelpRow("Review the guides below for illustrated instructions on how to mark the body and take your measurements.", sBodyText)
		InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements.  The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)
		' The same image path is rebuilt separately in Measurements, DraftFitGarments and
		' FitGuides instead of being shared, so renaming or moving FinallyItFits.png means editing
		' all three assignments.
		sImageName = sImagePath & "LIB\FinallyItFits.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "")
	End Sub

	''' <summary>
	''' Follows the same pattern as Measurements: heading, two text rows, then the shared closing
	''' image from the LIB folder with an empty caption.
	''' </summary>
	Friend Sub DraftFitGarments(ByRef sBodyText As String)
		InsertHelpH1("Draft Fit Garments", sBodyText)
		InsertHelpRow("After following the instructions and taking your body measurements, follow the guides for drafting and printing your fit garments.", sBodyText)
		InsertHelpRow("Give us a holler if you need help with the fitting process.", sBodyText)
		sImageName = sImagePath & "LIB\FinallyItFits.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "")
	End Sub

	''' <summary>
	''' Same shape as the two short articles above, except that a note is placed between the text
	''' rows; the note appears exactly where it sits in this call sequence, after the third row and
	''' before the last one.
	''' </summary>
	Friend Sub FitGuides(ByRef sBodyText As String)
		InsertHelpH1("Fit Guides", sBodyText)
		InsertHelpRow("The Northwind Patterns <span class=""txt-dkbluebold"">FIT GUIDES</span> provide detailed descriptions and illustrations on the most common fitting problems.  Suggestions for measurement changes, design settings and style options are made for each fitting issue.", sBodyText)
		InsertHelpRow("No changes should be made to your measurements or settings until you have done your initial fitting garment using the defaults settings.", sBodyText)
		InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> try to guess what changes you might need to make.", sBodyText)
		InsertHelpNoteHTML("For <span class=""txt-dkbluebold"">ALL</span> fittings, check the bustline, waistline, hipline and pants crotch line to be sure they are level.", sBodyText)
		InsertHelpRow("Review the article on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		sImageName = sImagePath & "LIB\FinallyItFits.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "")
	End Sub

	''' <summary>
	''' Builds the nine-step overview article. After the title and introduction comes an unnumbered
	''' bullet row of requirements, then each step is a divider, an H4 label and one bullet row,
	''' with a single note added after Step 1. No images are placed and neither path field is
	''' touched. The step labels are literal strings, so inserting a step means renumbering every
	''' later InsertHelpH4 call by hand.
	''' </summary>
	Friend Sub GetFitArticle(ByRef sBodyText As String)
		'This document will walk you through the process of taking and saving your body measurements and creating your fit garments to test your measurements.

		InsertHelpH1("Get Fit with Cameo", sBodyText)
		InsertHelpRow("This document will walk you through the process of taking and saving your body measurements and creating your fit garments to test your measurements.", sBodyText)

		' Requirements list placed before the first divider. As everywhere in this module, the row
		' opened here is closed by EndBulletListRowHTML before the next divider or heading is
		' handed the body string.
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' GetArrowColor() is called again for every bullet item rather than once per list, so
		' whatever it returns is fetched fresh for each arrow; a change to it affects every item
		' in every article.
		AppendBulletItemHTMLArrow(GetArrowColor(), "For fitting assistance, you absolutely <span class=""txt-dkredbold"">MUST</span> take measurements from a real person.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We cannot provide fit support for generic or standard measurement charts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You absolutely <span class=""txt-dkredbold"">MUST</span> make the fit garments as described below.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The fitting garments are the baseline we use to help you adjust your measurements and design and fit settings. We CANNOT provide fitting assistance without the fit garments drafted to your body measurements.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkgraybold"">If you are unwilling or unable to take body measurements and make the fit garments, we will not be able to help you solve fitting issues.</span>", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Each step below opens with a divider followed by its H4 label. Step 1 is the first of
		' these, so a divider also separates it from the requirements list above.
		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 1", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Launch Cameo from the desktop icon and choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the left side menu of the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a reasonable set of required body measurements and save the measurement chart. While we do recommend that you have someone help you take your measurements, it is possible to take them by yourself.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Watch each measuring movie to help in marking the required body locations and taking each measurement.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">TAKING MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' This note comes after Step 1's list has been closed and before the divider that opens
		' Step 2, so it reads as part of Step 1 rather than as a bullet item.
		InsertHelpNoteHTML("Make sure to set the Display Units to Inches or Centimeters on the Settings screen BEFORE saving any measurement charts.", sBodyText)
		InsertHelpImageDivider(sBodyText)

		InsertHelpH4("Step 2", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving your measurement chart, press <span class=""txt-dkgreenbold"">DONE</span> on the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen toolbar to return to the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left side panel and draft and save the fit garment patterns for your program.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We recommend that you draft the fit garments with our default settings. It is much easier to determine changes to settings and measurements once you have tried on your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 3", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the fit garment patterns and their guide sheets.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the guide sheets for your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PRINTING PATTERNS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 4", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark and sew the fit garments, as instructed.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 5", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on each fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Evaluate the fit of each fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">SOLVING FIT ISSUES</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 6", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need assistance with fitting your fit garments, send us the summary for the fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The summary will include your body measurements and settings used to draft the fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Include a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo of you in your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be certain the marked balance lines are visible in the photos.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">EMAILING SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on opening your saved styles and sending us the summary.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 7", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Keep your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "They can be measured to aid in determining your preferences for dress length, pant inseam length, sleeve length, and other program settings.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH4("Step 8", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Make and save your default settings for each garment type.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on <span class=""txt-dkbluebold"">SETTING FIT AND DESIGN DEFAULTS</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the <span class=""txt-dkbluebold"">FIT AND DESIGN SETTINGS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span> tab for details on each design and fit setting and how it affects styled patterns.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpImageDivider(sBodyText)
		' Step 9 is the last block. Unlike the earlier steps it is not followed by a divider, so
		' the article ends on this single-item list.
		InsertHelpH4("Step 9", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Start designing your own custom fit wardrobe!</span>", sBodyText)
		EndBulletListRowHTML(sBodyText)

	End Sub

	''' <summary>
	''' Builds the support article in two H2 sections, each holding one bullet row, followed by a
	''' note and two captioned images separated by a single divider. Both images are addressed from
	''' sImagePath directly, under the SysMgr and Articles\DraftFitGarments folders; sImageSubPath
	''' is neither set nor read here.
	''' </summary>
	Friend Sub GetFitSupportArticle(ByRef sBodyText As String)
		'This document explains how to get support for measuring and fit issues.

		InsertHelpH1("Measuring and Fit Support", sBodyText)
		InsertHelpRow("Northwind Patterns provides free assistance for measuring and fit issues.  To obtain support for measuring and fit issues, please complete the following steps:", sBodyText)

		' First section: the steps to finish before asking for help. Its list is closed before the
		' next H2 so the two sections render as separate rows rather than one long list.
		InsertHelpH2("Draft and Test Fit Garments", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take and save your measurements in your program.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Draft the patterns for the recommended fit garments for your program and save the Style Summaries for each fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns for the recommended fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the balance lines for the chest, hips, and bicep as shown.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkgraybold"">Use light colored fabric with NO prints or patterns.</span>", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on the fit garments and note any fit issues or questions.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a front, back, and side view of you in your fit garments as illustrated in the examples below.  Your head <span class=""txt-dkredbold"">MUST</span> be visible in all three photos.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Be certain the marked balance lines are visible in the photos.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		InsertHelpH2("Send Style Summary and Photos", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After drafting and saving your fit garments, open your measurement chart on the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">PHOTOS</span> tab, add your three fit garment photos, and press <span class=""txt-dkgreenbold"">DONE</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Open the style summary for your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">PHOTOS</span> tab and add your three fit garment photos.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">EMAIL</span> button on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Include a description of any fitting issues and questions you have and attach the Style Summary and send it to us.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If using a web-based email program such as AOL or Yahoo, launch your email program and draft an email to support@northwindpatterns.example", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Attach the Style Summary and the three photos of you in your fit garments and send them to us.  Your style summary can be found in the folder where your program resides in the Summaries folder as shown below.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">We typically respond within one business day.</span>  If you do not hear from us within 48 hours, we likely did not receive your email.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' The note comes after both lists and just before the folder image that the last bullets
		' point the reader to, so the two read together.
		InsertHelpNoteHTML("PLEASE check your spam or junk mail folders for email from northwindpatterns.example.", sBodyText)

		' With gsSystemPath = "D:\App" this resolves to
		' "D:\App\Help\Images\SysMgr\FoldersSummaries.png"; the folder name is written without a
		' leading backslash because sImagePath already ends in one.
		sImageName = sImagePath & "SysMgr\FoldersSummaries.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Style Summaries Folder")

		' Only one divider sits between the two images and none follows the last, so the article
		' ends on the Send Style Summary image.
		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "Articles\DraftFitGarments\SendSummary.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Send Style Summary")

	End Sub

	''' <summary>
	''' The longest article: an introduction with a list of equipment, then sections on taking,
	''' editing and evaluating photos, and H3 subsections for a dress or top and for pants, each
	''' ending in one or two images. All its images come from sImagePath plus
	''' articles\pictureyourfit, and sImageSubPath is not used. Dividers come before each new
	''' section or subsection, and one more closes the article.
	''' </summary>
	Friend Sub PictureYourFitArticle(ByRef sBodyText As String)
		'This document explains how to take your own pictures to evaluate and diagnose fit issues.

		InsertHelpH1(" Picture Your Fit", sBodyText)
		InsertHelpH2("Introduction", sBodyText)
		InsertHelpRow("Your best fitting buddy can be your digital camera or smart phone. There is no need to twist and turn while looking in a mirror trying to see if your garments fit correctly. With correctly marked fitting garments and digital photos, you can easily see where you need to make adjustments to the fit.", sBodyText)

		InsertHelpRow("This purpose of this article is to demonstrate how to take and edit your own pictures and evaluate the fit right on your computer screen. These techniques also work great with clients you are working with from a distance.", sBodyText)

		' This row only introduces the equipment. Each item that follows gets its own
		' CreateBulletListRowHTML/EndBulletListRowHTML pair, so that an image and a divider can be
		' placed between items, which a single open list would not allow.
		InsertHelpRow("For this class, you will need ", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "a digital camera or smart phone with a camera", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' With gsSystemPath = "D:\App" this gives
		' "D:\App\Help\Images\articles\pictureyourfit\editphoto1.jpg", the only .jpg in this
		' article; the rest are .png files.
		sImageName = sImagePath & "articles\pictureyourfit\editphoto1.jpg"
		PlaceArticleImageBelow(sBodyText, sImageName, "Digital Camera or Smart Phone with Camera")

		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "a tripod if you have no one to take the pictures of you in your garments. There are numerous inexpensive tripods for both digital cameras and smart phones. You just need a small one that can sit on a counter top or table.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\pictureyourfit\cameras.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Tripods for Cameras")

		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "a camera app for your smart phone that has a self timer for delayed shooting. Search the app store for your device for available apps.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\pictureyourfit\cameraapp.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Camera app with timer delay")

		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "a photo and graphics editing program for such as Windows Paint and Windows Photo Gallery or Paintbrush and iPhoto for Mac.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\editphoto2.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "FREE Graphics Editors")

		InsertHelpImageDivider(sBodyText)

		' A plain row standing between two dividers and outside any list, pointing to the
		' photo-editing article before the Taking the Photos section starts.
		InsertHelpRow("If you have not used a photo or graphics editing program before, we recommend that you review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Taking the Photos", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You will need a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view of you in your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try to keep your head in the photo with your chin up and stand with your normal posture.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you have long hair, tie it up so that the neckline and shoulders are completely visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Its best if you can get someone to take the pictures of you.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If taking pictures of yourself, position the tripod on a counter top or table and set the timer to delay the shutter until you are in position. Take multiple photos of the same pose and choose the best ones to edit.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You can also take them using a mirror if You <span class=""txt-dkredbold"">MUST</span>. If using a mirror, try to take pictures without a flash.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Two images placed back to back with no divider between them, one for dress views and one
		' for pant views, both illustrating the single list above.
		sImageName = sImagePath & "articles\pictureyourfit\frontview.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Dress Views")
		sImageName = sImagePath & "articles\pictureyourfit\pantviews.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Pant Views")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Editing the Photos", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have your photos, download them to your computer. They will likely be saved in the JPEG or TIFF format.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Open each picture into your photo editor (Windows Photo Gallery or Mac iPhoto) and rotate, crop, and brighten as needed.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "They do not have to be works of art but the cleaner and clearer the better.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Open each picture in your graphics editor (Windows Paint or Mac Paintbrush) and scale as needed.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use the line drawing tool to mark where the shoulders, bust, waist, hip, biceps, and crotch lines should be.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\pictureyourfit\garmentmarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Denote body markings")

		InsertHelpImageDivider(sBodyText)
		' Evaluating the Fit has only text rows, no list or image, and gets its own closing
		' divider before the dress-or-top part starts.
		InsertHelpH2("Evaluating the Fit", sBodyText)
		InsertHelpRow("Now you are ready to evaluate the fit of your garments. Following are just a few examples of fitting issues you can identify in your photos. Start by looking at the full length pictures. Use the Zoom tools in your graphics program to magnify specific areas to see detail.", sBodyText)
		InsertHelpRow("Note where the markings are not parallel to the floor. Also note wrinkles and pulls. They will denote areas where fitting alterations will likely need to be made.", sBodyText)
		InsertHelpRow("For advice on fitting alterations, review the <span class=""txt-dkbluebold"">FIT GUIDE</span> articles found the the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		InsertHelpImageDivider(sBodyText)

		' Dress-or-top part: an H2, then H3 subsections, each built as an optional text row, one
		' bullet row and one image, with dividers between subsections.
		InsertHelpH2("Fitting Dress or Top", sBodyText)
		InsertHelpH3("Shoulders", sBodyText)
		InsertHelpRow("The shoulders are the hanger for your garment so start at the shoulders to evaluate the fit. If the shoulders are drastically incorrect, you may need to alter them first and then make a new fit garment.", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Are the shoulder seams of the fit garment in the correct location?", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is one shoulder lower than another?", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Do the sleeve seams where attached to the bodice drop off the shoulder?", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\shoulderwidth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder width too wide")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Center Lengths", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Check the length of the center front and back seams above the waistline.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the waistline pulls up, the center length is too short.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Bunching of the fabric or a waistline that drops down below the natural waist indicates the center length is too long.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\pictureyourfit\naturalwaist.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Center back length too long")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Hip Line", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the marked hipline at the fullest part of the hip circumference?", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the hip line is riding up in front or back, the hip circumference plus ease may be too small.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\hipdepth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip depth too low")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Bust Points", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The bust point on the fit garment should be at the fullest part of the bust mound. It may not be where the nipple is located in the bra.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\bustpoint1.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point Location")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Torso Darts", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The greater the difference bust – waist – hip, more torso darts are needed. Dividing one large dart into two darts will help to distribute the fabric more evenly.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Increasing or decreasing the length of the torso darts will also help smooth the fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\torsodarts.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Torso darts too shorts")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Asymmetry", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the body extremely asymmetrical? If so, you may need separate patterns for the right and left sides of the body to improve the fit.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' This file name contains a space; it is joined as written, so the path handed to
		' PlaceArticleImageBelow keeps that space.
		sImageName = sImagePath & "articles\pictureyourfit\extreme shoulders.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Asymmetry")

		InsertHelpImageDivider(sBodyText)
		' Pants part: the H2 is followed directly by an introductory row and then the first H3,
		' with no divider between them.
		InsertHelpH2("Fitting Pants", sBodyText)
		InsertHelpRow("The waistband should be at the natural waist, about 1 inch (2.5 cm) above the navel and not pulling up or down. Remember, these are fitting pants, the waistband will not be where you probably like to wear it.", sBodyText)

		InsertHelpH3("Crotch Length", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the crotch length too short resulting in a wedgie?", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the crotch length too long resulting in bagginess at the front or back crotch line?", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\wedgie.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length too short")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Hip Depth", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the hip depth at the fullest part of the hip circumference?", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the hip depth too low resulting in the jodphur effect?", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\pictureyourfit\panthipdepth.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hip Depth too low")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Hip Line", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Are the pants too tight just below the hip level resulting in a whisker effect?", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\whiskers.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "whisker effect")

		' The Hip Line subsection continues here with a second one-item list and two images that
		' share the same caption. The two images follow each other with no divider, as the dress
		' and pant views did earlier.
		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Is the hip line level?", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\hiplinedrop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")

		sImageName = sImagePath & "articles\pictureyourfit\hipline.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH3("Pant Leg Style", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The leg style will determine how much fabric is below the crotch line. A tapered leg can add more fullness. A slim cut can reduce too much fullness in the leg.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImagePath & "articles\pictureyourfit\legstyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Slim Leg and Tapered Leg")
		' The article ends with a divider after its last image, unlike most articles in this
		' module, which end on an image.
		InsertHelpImageDivider(sBodyText)

	End Sub

	''' <summary>
	''' Short article: one introductory row, one bullet row of steps, a standalone emphasised row
	''' and a single image from the Charts folder under sImagePath.
	''' </summary>
	Friend Sub FitGarmentPhotosArticle(ByRef sBodyText As String)
		'This document explains how to take photos of you in your fit garments and provide them for fit support.

		InsertHelpH1("Fit Garment Photos", sBodyText)
		InsertHelpRow("Fit garment photos are an essential part of analyzing the fit of your fit garments.", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "First, take a reasonable set of body measurements.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Second, draft and sew your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Third, take a front, side, and back view of you in your fit garments.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Click on <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen and click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Open and save each of the photos with your measurment chart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Send the Style Summary to <span class=""txt-dkbluebold"">support@northwindpatterns.example</span> for assistance with fitting your fit garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' Placed after the list is closed, so it appears as its own line below the bullets rather
		' than as another bullet item.
		InsertHelpRow("<span class=""txt-dkbluebold"">Please be certain to include your head in the photos.</span>", sBodyText)
		sImageName = sImagePath & "Charts\ChartPhotos.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Photos")

	End Sub

	''' <summary>
	''' First of the drafting articles, which share one layout: title, two rows and three notes, a
	''' fit garments image, then H2 sections for entering measurements, drafting, saving and
	''' printing, sewing and fitting support, each built from bullet rows followed by images. Here
	''' the garment folder is fixed to PMB and the measurements image to VELROVEXMeasures, with no
	''' test of udtGlobal.CameoModule. Garment images are read from sImageSubPath; the save toolbar,
	''' print-next and print-screen images are built from sImagePath.
	''' </summary>
	Friend Sub FittingDressArticle(ByRef sBodyText As String)
		' Set before any image is placed, since the module field otherwise holds whatever the
		' previous article left in it. The trailing backslash lets file names be joined directly:
		' this folder plus "FitGarments.png" gives sImagePath &
		' "Articles\DraftFitGarments\PMB\FitGarments.png".
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMB\"

		InsertHelpH1("Drafting the Fitting Dress", sBodyText)
		InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take the required body measurements.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Built from sImagePath rather than sImageSubPath because the measurement images live
		' under articles\Measurements, outside the per-garment folders.
		sImageName = sImagePath & "articles\Measurements\VELROVEXMeasures.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Dress on the Fit Garments screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Set Back Darts to Shoulder dart.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Set the number of Front and Back Waist Darts to 2.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "DressStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		' Two separate bullet rows follow: this one holds only the lead-in sentence and the next
		' holds the three ease values, so they render as two lists with the values in their own
		' block.
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The centimetre figures are the inch values times 2.54, rounded to one decimal: 2.5 ×
		' 2.54 = 6.35, shown as 6.4, and 0.75 × 2.54 = 1.905, shown as 1.9. They are typed by
		' hand, so changing one figure means changing its partner in the same string.
		AppendBulletItemHTMLArrow(GetArrowColor(), "chest ease - 2.5 (6.4 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">DART SETTINGS</span> tab, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "DressDartSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Dart Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' The save-toolbar and print-next images are the same two files in every drafting article
		' and are built from sImagePath; only the print-screen image that follows differs per
		' garment.
		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The print-screen path names the PMB folder literally rather than going through
		' sImageSubPath, which here holds the same folder, so moving the folder means editing both
		' places.
		sImageName = sImagePath & "articles\draftfitgarments\PMB\PrintScreenDress.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "DressMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Dress")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "DressSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "DressSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkbluebold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' The last image closes the article; no divider follows it, as in the other drafting
		' articles.
		sImageName = sImageSubPath & "PhotosDress.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
	End Sub

	''' <summary>
	''' Same layout as the dress article, but with two separate tests of udtGlobal.CameoModule: the
	''' first chooses the garment folder for every sImageSubPath image, the second chooses the
	''' measurements image.
	''' </summary>
	Friend Sub FittingTopArticle(ByRef sBodyText As String)
		' The folder is chosen before the first image, so FitGarments.png and every later garment
		' image in this method come from the same folder.
		Select Case udtGlobal.CameoModule
			Case 7
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"
			Case Else
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMK\"
		End Select

		InsertHelpH1("Drafting the Fitting Top", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkbluebold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' This is tested separately from the folder choice above: 8 picks VELROVEXMeasures, and
		' every other value, 7 included, picks BLBMeasures. The result is that 7 gives PMV
		' images with BLB measures, 8 gives PMK images with VELROVEX measures, and any other value
		' gives PMK images with BLB measures.
		Select Case udtGlobal.CameoModule
			Case 8
				sImageName = sImagePath & "articles\Measurements\VELROVEXMeasures.png"
			Case Else
				sImageName = sImagePath & "articles\Measurements\BLBMeasures.png"
		End Select
		' One call serves both branches of the test above; only the path left in sImageName
		' differs.
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Top on the Fit Garments screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Side Bust dart, if desired.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' Inch-to-centimetre pairs as in the dress article: 2 × 2.54 = 5.08, shown as 5.1, and 1 ×
		' 2.54 = 2.54, shown as 2.5.
		AppendBulletItemHTMLArrow(GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 1 (2.5 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		' The dart step is worded as conditional, but the method has no branch on the reader's
		' choice, so the DartSettings image after it is always placed.
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you selected a side bust dart, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above on the <span class=""txt-dkbluebold"">SETTINGS</span> tab. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "DartSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Dart Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER</span> articles on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' Fixed to the PMK folder, so when udtGlobal.CameoModule is 7 this print-screen image
		' comes from PMK while the garment images around it come from PMV.
		sImageName = sImagePath & "articles\draftfitgarments\PMK\PrintScreenTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Sew the Fit Garment", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "TopMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Top")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "TopSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "TopSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
	End Sub

	''' <summary>
	''' Top variant with the folder fixed to PMC and no test of udtGlobal.CameoModule. Its
	''' measurements section places two images, the VELSANIA measures and the standard charts, with
	''' a divider between them, and it has no dart-settings section.
	''' </summary>
	Friend Sub PMCFittingTopArticle(ByRef sBodyText As String)
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMC\"
		InsertHelpH1("Drafting the Fitting Top", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The contact <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the child's actual measurements or choose a standard measurement chart based on the child's chest or hip measurement (whichever is larger).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the child's actual height and save the chart under the child's name.  Measurements can be changed after testing the fit garments.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\Measurements\VELSANIAMeasures.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\Measurements\PMCStandardCharts.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Top on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' Same conversion rule as the other ease lists: 0.5 × 2.54 = 1.27, shown as 1.3; 2 gives
		' 5.08, shown as 5.1.
		AppendBulletItemHTMLArrow(GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 0.5 (1.3 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The PMC folder is repeated here literally instead of using sImageSubPath; both this path
		' and the assignment at the top of the method must change together if the folder moves.
		sImageName = sImagePath & "articles\draftfitgarments\PMC\PrintScreenTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Top")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")
		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Shirt variant with the folder fixed to PMT. Inside that folder it uses the Top file names
	''' (TopStyle, TopMarkings, TopSeams, TopSew, PhotosTop), so those files must exist under PMT
	''' for every image to resolve.
	''' </summary>
	Friend Sub PMTFittingShirtArticle(ByRef sBodyText As String)
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
		InsertHelpH1("Drafting the Fitting Shirt", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Same literal as in FittingPantsArticle and FittingLeotardArticle when
		' udtGlobal.CameoModule is 5; the three strings must stay identical to point at one file.
		sImageName = sImagePath & "articles\Measurements\CYVERAMeasures.png.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Shirt on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "TopStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "chest ease - 2.5 (6.4 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The print-screen path names PMT literally, matching sImageSubPath in this method.
		sImageName = sImagePath & "articles\draftfitgarments\PMT\PrintScreenTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Shirt")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "TopSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosTop.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Pants variant that tests udtGlobal.CameoModule twice with the same rule: 5 selects the PMT
	''' folder and the CYVERA measurements image, any other value selects PMB and the VELROVEX
	''' image. The ease list holds waist, hip and crotch values, and the sewing steps call for a
	''' waistband.
	''' </summary>
	Friend Sub FittingPantsArticle(ByRef sBodyText As String)
		Select Case udtGlobal.CameoModule
			Case 5
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
			Case Else
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMB\"
		End Select
		InsertHelpH1("Drafting the Fitting Pants", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' Tested again here instead of storing the first result; because both tests use 5, the
		' folder and the measurements image always agree. Example: 5 gives PMT\FitGarments.png
		' with the CYVERA image, while 8 gives PMB\FitGarments.png with VELROVEXMeasures.png.
		Select Case udtGlobal.CameoModule
			Case 5
				sImageName = sImagePath & "articles\Measurements\CYVERAMeasures.png.png"
			Case Else
				sImageName = sImagePath & "articles\Measurements\VELROVEXMeasures.png"
		End Select
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "PantsStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' 0.75 × 2.54 = 1.905 → 1.9, 2.5 × 2.54 = 6.35 → 6.4 and 0.5 × 2.54 = 1.27 → 1.3; each
		' pair is typed by hand.
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "crotch ease - 0.5 (1.3 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' Fixed to PMB, so when udtGlobal.CameoModule is 5 this is the one garment image taken
		' from outside the PMT folder chosen at the top.
		sImageName = sImagePath & "articles\draftfitgarments\PMB\PrintScreenPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "PantsMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Pants variant with the folder fixed to PMC. It adds only two opening notes, and its fit
	''' garments image is PMCFitGarments.png under articles\draftfitgarments, read from sImagePath
	''' instead of from a file inside sImageSubPath.
	''' </summary>
	Friend Sub PMCFittingPantsArticle(ByRef sBodyText As String)
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMC\"
		InsertHelpH1("Drafting the Fitting Pants", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)

		' Built from sImagePath, not sImageSubPath, so this opening image does not sit inside the
		' PMC folder that the rest of the garment images use.
		sImageName = sImagePath & "articles\draftfitgarments\PMCFitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the child's actual measurements or choose a standard measurement chart based on the child's waist or hip measurement (whichever is larger).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the child's actual height and save the chart under the child's name.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\Measurements\VELSANIAMeasures.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
		' Placed directly after the measurements image with no divider between them, whereas
		' PMCFittingTopArticle separates the same two images with a divider.
		sImageName = sImagePath & "articles\Measurements\PMCStandardCharts.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' Two ease values only: 0.5 × 2.54 = 1.27 → 1.3 and 2 × 2.54 = 5.08 → 5.1.
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 0.5 (1.3 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The PMC folder is written literally here too and must follow any change to the
		' assignment at the top of the method.
		sImageName = sImagePath & "articles\draftfitgarments\PMC\PrintScreenPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")
		InsertHelpImageDivider(sBodyText)

		InsertHelpH2("Fitting Support", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try the fit garment on your child.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Knit-pants variant: the folder is fixed to PMK, and udtGlobal.CameoModule is set to 8 for
	''' the length of the method and restored at its end, so the module tests inside it see 8
	''' whatever the caller had set.
	''' </summary>
	Friend Sub FittingKnitPantsArticle(ByRef sBodyText As String)
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMK\"
		' Keeps the caller's value so it can be put back at the end; nothing else in the method
		' reads this local.
		Dim iSavedCameoModule = udtGlobal.CameoModule
		' Overwrites the shared global for the whole article; any code that reads
		' udtGlobal.CameoModule during the helper calls below sees 8, not the caller's value.
		udtGlobal.CameoModule = 8
		InsertHelpH1("Drafting the Fitting Pants", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		' With the value set to 8 above, this test takes the Case 8 branch and picks
		' PMKFitGarments.png unless a helper called in between changes udtGlobal.CameoModule.
		' Either file name is joined to the PMK folder held in sImageSubPath.
		Select Case udtGlobal.CameoModule
			Case 8
				sImageName = sImageSubPath & "PMKFitGarments.png"
			Case Else
				sImageName = sImageSubPath & "PMVFitGarments.png"
		End Select
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		' Same reasoning as the test above: with 8 in place this picks VELROVEXMeasures.png from
		' articles\Measurements, and BLBMeasures.png is chosen only if the global changed during
		' the calls in between.
		Select Case udtGlobal.CameoModule
			Case 8
				sImageName = sImagePath & "articles\Measurements\VELROVEXMeasures.png"
			Case Else
				sImageName = sImagePath & "articles\Measurements\BLBMeasures.png"
		End Select
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		' Unlike the pants article, no waist ease is listed: 2 × 2.54 = 5.08 → 5.1 and 0.5 × 2.54
		' = 1.27 → 1.3.
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "crotch ease - 0.5 (1.3 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The print-screen path names PMK literally, matching sImageSubPath in this method.
		sImageName = sImagePath & "articles\draftfitgarments\PMK\PrintScreenPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)

		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
		' Differs from the other pants articles: elastic goes into the waistband instead of an
		' attached waistband, and the caption of the image after this list says so.
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert elastic into the waistband.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PantsSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Elastic Waist and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "PhotosPants.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")
		' Restores the caller's value. There is no Try/Finally, so if any call between the change
		' and this line throws, this line is not reached and udtGlobal.CameoModule stays at 8.
		udtGlobal.CameoModule = iSavedCameoModule

	End Sub

	''' <summary>
	''' Leotard variant with two tests of udtGlobal.CameoModule using one rule: 5 selects the PMT
	''' folder and the CYVERA measurements image, any other value selects PMV and the BLB image.
	''' </summary>
	Friend Sub FittingLeotardArticle(ByRef sBodyText As String)
		Select Case udtGlobal.CameoModule
			Case 5
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
			Case Else
				sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"
		End Select

		InsertHelpH1("Drafting the Fitting Leotard", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Repeats the value 5 from the folder test so the two choices stay in step. Example: 5
		' gives PMT\LeotardStyle.png with the CYVERA image, while 7 gives PMV\LeotardStyle.png
		' with BLBMeasures.png.
		Select Case udtGlobal.CameoModule
			Case 5
				sImageName = sImagePath & "articles\Measurements\CYVERAMeasures.png.png"
			Case Else
				sImageName = sImagePath & "articles\Measurements\BLBMeasures.png"
		End Select

		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Leotard on the Fit Garments screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "LeotardStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
		EndBulletListRowHTML(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "waist ease - 1 (2.5 cm)", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "EaseSettings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' Fixed to the PMV folder, so when udtGlobal.CameoModule is 5 this print-screen image
		' comes from PMV while the garment images come from PMT.
		sImageName = sImagePath & "articles\draftfitgarments\PMV\PrintScreenLeotard.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Sew the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "Fabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "LeotardMarkings.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Leotard")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge or sleeve hem. Leave as a cut edge.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImageSubPath & "LeotardSeams.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

		InsertHelpImageDivider(sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
		' The leg-opening item is the only sewing step unique to this article; the list is still
		' closed by the single EndBulletListRowHTML after the blank line.
		AppendBulletItemHTMLArrow(GetArrowColor(), "Attach elastic to the leg openings.", sBodyText)

		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "LeotardSew.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "PhotosLeotard.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Bra variant with the folder fixed to PMV. It is shorter than the others: there is no ease
	''' section, and one sewing list is followed by one fabrics image instead of separate marking,
	''' seam and sewing blocks.
	''' </summary>
	Friend Sub FittingBrasArticle(ByRef sBodyText As String)
		sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"

		InsertHelpH1("Drafting the Fitting Bra", sBodyText)
		InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
		InsertHelpRow("The fitting garment should be a close-fitting wearable garment.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
		InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Northwind Patterns support.", sBodyText)
		InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

		sImageName = sImageSubPath & "FitGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Enter Measurements", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Enter and save the required measurements.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We recommend that you allow the program to calculate the initial set of bra measurements. <span class=""txt-dkbluebold"">DO NOT</span> enter the optional bra measurements for the fit garment.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		' Read from sImageSubPath, unlike the other drafting articles, which take their
		' measurements image from articles\Measurements under sImagePath.
		sImageName = sImageSubPath & "BraMeasures.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Draft Fit Garments", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Fitting Bra on the Fit Garments screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select Oval for the Bra Cup Shape.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "BraStyle.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Save and Print the Fit Garment", sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")

		InsertHelpImageDivider(sBodyText)
		sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")

		InsertHelpImageDivider(sBodyText)
		' The print-screen path names PMV literally, which matches sImageSubPath in this method.
		sImageName = sImagePath & "articles\draftfitgarments\PMV\PrintScreenBra.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Sew the Fit Garment", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a closure at the center back seam.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach the straps.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "BraFabrics.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fitting Support", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Try on your fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@northwindpatterns.example</span>.", sBodyText)
		EndBulletListRowHTML(sBodyText)
		sImageName = sImageSubPath & "PhotosBra.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

	End Sub

	''' <summary>
	''' Explains the defaults screen: three introductory rows and two notes, a style-settings image,
	''' then one H2 section of four bullet rows, each followed by an image and a divider, and
	''' finally a note with two images. All paths are built from sImagePath; sImageSubPath is not
	''' used.
	''' </summary>
	Friend Sub SettingDefaultsArticle(ByRef sBodyText As String)

		InsertHelpH1("Fit and Design Defaults", sBodyText)
		InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)
		InsertHelpRow("Once saved, these defaults settings will be recalled and used to make the initial settings for each of the garment types.  Default settings must be saved for each measurement chart while it is loaded and for each garment type.", sBodyText)
		InsertHelpRow("We highly recommend that you review each setting on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS TAB</span> to better understand how each setting affects drafting the patterns.  The Defaults Summaries can be viewed on each garment style screen by clicking on the corresponding tab.", sBodyText)

		InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings <span class=""txt-dkgraybold"">ARE NOT</span> our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)
		' The doubled quotes around the option name are how a VB literal holds a quote character,
		' so the text passed on shows the option name between quotation marks.
		InsertHelpNoteHTML("If you make desired settings on any garment style screen and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar.  If ""Always set current settings as defaults on Defaults screen"" is checked on the System Settings screen, the program will fill in the default settings on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)
		' With gsSystemPath = "D:\App" this gives
		' "D:\App\Help\Images\LIB\helpstylesettingstab.png", the same LIB folder the three short
		' articles at the top use.
		sImageName = sImagePath & "LIB\helpstylesettingstab.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Style Settings")

		InsertHelpImageDivider(sBodyText)
		InsertHelpH2("Fit and Design Defaults Screen", sBodyText)
		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To set Fit and Design Defaults for a measurement chart, first load the measurement chart on the MEASUREMENTS screen and press <span class=""txt-dkbluebold"">DONE</span>.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">DEFAULTS</span> on the <span class=""txt-dkbluebold"">FIT GARMENTS</span> toolbar.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "articles\draftfitgarments\GarmentsToolbar.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Defaults on the Toolbar")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To set defaults, choose the desired tab at the top of the Defaults Settings screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Make any desired changes to the available default settings.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "Articles\DraftFitGarments\Defaults.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Fit and Design Default Settings")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "As you select a setting, a description of that setting will appear on the Settings Description tab on the right side of the screen.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "To view the summary, click on the Defaults Summary Tab on the right side of the Defaults screen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsHelp.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Default Settings Help and Summary")
		InsertHelpImageDivider(sBodyText)

		CreateBulletListRowHTML(sColSpan, sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have made any desired changes to the settings, select the garment types to which to apply the settings.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Select to save the settings for the currently loaded measurement chart only or to save for all future measurement charts.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "Press the SAVE button to SAVE the default settings as indicated.", sBodyText)
		AppendBulletItemHTMLArrow(GetArrowColor(), "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)
		EndBulletListRowHTML(sBodyText)

		sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsGarments.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Defaults Garments Options")
		InsertHelpImageDivider(sBodyText)

		' The closing note follows the last divider, and the two overlay images after it have no
		' divider between them; the second is given an empty caption, as are the closing images of
		' the three short articles at the top.
		InsertHelpNoteHTML("Settings made on the <span class=""txt-dkbluebold"">DEFAULTS</span> screen <span class=""txt-dkbluebold"">OVERLAY TAB</span> will be used to display the Fit Garment Overlay when Show Overlay is chosen.", sBodyText)
		sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsOverlay.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "Overlay Defaults")
		sImageName = sImagePath & "Articles\DraftFitGarments\ClassicToolbarOverlay.png"
		PlaceArticleImageBelow(sBodyText, sImageName, "")

	End Sub

End Module
