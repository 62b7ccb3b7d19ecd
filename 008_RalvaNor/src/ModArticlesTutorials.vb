''' <summary>
''' Builds six help articles by passing one caller-supplied string, sBodyText, through a fixed
''' sequence of helper calls: headings, text rows, notes, bullet lists opened with
''' CreateBulletListRowHTML and closed with EndBulletListRowHTML, and images placed with
''' PlaceArticleImageBelow. Each Friend Sub is a self-contained builder that the caller picks and
''' hands the string ByRef, so the order of calls inside a builder is the order of the article.
''' Shared state is small: sImagePath is built once from gsSystemPath, sImageName carries each
''' composed image path into the next image call, and sColSpan goes to every bullet list.
''' </summary>
Module modArticlesTutorials

    ''' <summary>
    ''' This is evaluated once, when the module's shared fields are initialized, so gsSystemPath
    ''' must already hold its final value before any member here is first used; later changes to
    ''' gsSystemPath are not seen. The trailing backslash lets each builder append a relative path
    ''' such as "articles\calcfabric\calc1.png" directly. For example, if gsSystemPath is "C:\NW",
    ''' this holds "C:\NW\Help\Images\". Nothing trims the join, so a gsSystemPath that already ends
    ''' in a backslash gives a doubled separator.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Scratch field shared by all six builders. Each image step assigns the full path here, and
    ''' the very next line passes it to PlaceArticleImageBelow, so the field only ever needs the
    ''' latest path. Because it is module-level rather than local, its last value outlives the
    ''' builder that set it, and builders running at the same time would all write to this one
    ''' field.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' The column span is kept as text because that is the form every CreateBulletListRowHTML call
    ''' in the module receives. Editing this one value changes the span passed for every bullet list
    ''' in all six articles.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Builds the adaptive clothing article. The parameter is ByRef, so if a helper that takes it
    ''' ByRef replaces the string, the new string reaches the caller's variable. This method never
    ''' assigns sBodyText itself; it only forwards it. The article has two H2 halves, standing
    ''' adaptations and the seated figure. Each H3 subsection follows the pattern of bullet list,
    ''' then images, then a divider.
    ''' </summary>
    Friend Sub AdaptiveClothingArticle(ByRef sBodyText As String)

        ' Each of the six builders opens with exactly one InsertHelpH1 call before anything else,
        ' then nests H2 and H3 headings below it. Keep the H1 first when adding content above it.
        InsertHelpH1("Adaptive Clothing Patterns", sBodyText)

        ' Rows pass plain prose. Unlike the bullets and notes further down, this text carries no
        ' inline markup.
        InsertHelpRow("Adapting clothing for individuals with limited mobility, injuries, or those confined to wheelchairs can be challenging.  This article will provide some guidelines and suggestions for making adaptations.", sBodyText)

        ' This is the first of two H2 halves. The second begins at "The Seated Figure", and the H3
        ' subsections "Top/Dresses/Jackets" and "Pants" appear under both halves with different
        ' content.
        InsertHelpH2("Limited Mobility or Injury", sBodyText)

        InsertHelpRow("For people with limited mobility or injuries, dressing can be difficult and painful.  Following are suggested pattern changes, style options, and fit and design settings to make dressing easier.", sBodyText)

        InsertHelpH3("Top/Dresses/Jackets", sBodyText)

        ' This opens a bullet list. Every AppendBulletItemHTMLArrow call until the matching
        ' EndBulletListRowHTML belongs to it. Throughout the module, each open is closed before
        ' the next heading, row, note, image or divider call, so lists never nest or overlap. Keep
        ' that pairing when inserting or moving items.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor() is called again for every bullet rather than cached in a local, so each
        ' item receives whatever value it returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Front and back closures can be set independently.  The shoulder placket, back placket, and back overlap closures make dressing easier.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the center placket sleeve with the shoulder placket to open the garment completely from neck to sleeve hem.  The center placket sleevecan also be used to accomodate prosthesis, casts, and fixators.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The side placket top allows the top to open completely from the sideseam at armscye to the hem.  If a sleeve is chosen, a placket will also be drafted along the underarm of the selected sleeve to allow the sleeve to open completely from sleeve hem to armscye.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For garments that go over the head, increase the front and back neckline depth settings for the jewel neck.  The back gusset closure is also useful for allowing extra room for the garment to go over the head.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use plastic snaps, magnetic closures, or hook and loop tape instead of buttons.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the convertible sleeve length option to make a sleeve that can be short or long.  A sleeve gusset can also be useful to improving mobility.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This composes the full image path as sImagePath plus a path relative to Help\Images.
        ' With sImagePath "C:\NW\Help\Images\", the result is
        ' "C:\NW\Help\Images\articles\adaptiveclothing\SF8.png". The number in the file name does
        ' not set placement. The pictures are placed in call order, so SF8, SF9 and SF13 come out
        ' in that sequence.
        sImageName = sImagePath & "articles\adaptiveclothing\SF8.png"
        ' The body goes first in this call, while the heading, row, note and bullet helpers take
        ' it last. All three arguments passed here are Strings, so a swapped order is not caught
        ' by the types at this call site; keep body, path, caption when copying the line.
        PlaceArticleImageBelow(sBodyText, sImageName, "Front And Back Closures")

        sImageName = sImagePath & "articles\adaptiveclothing\SF9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sideseam And Underarm Plackets")

        sImageName = sImagePath & "articles\adaptiveclothing\SF13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sleeve Options")

        ' A divider follows each image group here and separates it from the next H3.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Pants", sBodyText)

        ' This is the same open, items, close shape as the tops list. The closures that the Pants
        ' bullets mention are named again in the separate Closures list below.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For pants, the sideseam placket allows the pants To open completely from waist To hem On one Or both sides As needed. Choose Full Elastic Or Casing For the waistline And Unfitted For the Waist Fit where available To enable the sideseam placket closure Option.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If an opening Is Not needed from waist To hem, incorporating invisible zippers In either the outseam Or inseam from the hemline up To the desired length can help With dressing over a prosthesis Or fixator And be completely disguised When closed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Convertible pant style To create pants With leg bottoms that can be added Or removed To accommodate prosthesis, casts, Or fixators.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the crotch gusset for pants for improved mobility.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' These two pants images follow the list in call order: SF5 and then SF11.
        sImageName = sImagePath & "articles\adaptiveclothing\SF5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pants Sideseam Placket")

        sImageName = sImagePath & "articles\adaptiveclothing\SF11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Convertible Pants")

        InsertHelpImageDivider(sBodyText)

        ' Closures is the only standing-figure subsection with a bullet list and no image. The
        ' divider after it still marks the boundary before the next H2.
        InsertHelpH3("Closures", sBodyText)

        ' Several of these bullets repeat advice given under Tops and under the seated-figure
        ' lists. Each literal is independent, so editing one does not change the others.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use plastic snaps, magnetic closures, Or hook And loop tape instead of buttons.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Zippers are extremely effective in allowing garments to open in unusual places.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Zippers can be added into any seamline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Invisible zippers will be virtually unnoticeable.  They are a bit more difficult to operate though so use cautiously if mobility Is limited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To aid in dressing, tabs Or fabric loops can be attached To zipper pulls.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Snaps, magnets, And hook And loop tape are also good choices for closures.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), " Grab loops sewn on the inside at each sideseam at the waistline can also aid in pulling on pants And skirts.  Hands can be hooked inside the grab loop if finger dexterity Is an issue.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        ' This second half mirrors the first, with H3 subsections for tops and for pants/skirts.
        ' Here a note and more images are interleaved.
        InsertHelpH2("The Seated Figure", sBodyText)

        ' The two consecutive InsertHelpRow calls keep the introduction as two separate row calls
        ' instead of one long literal. Merging them into one call would change that split.
        InsertHelpRow("Clothing Is typically designed to look best when we are standing.  Body measurements And distribution of padding change when people are seated.  As a result, clothing becomes distorted And wrinkled.  It changes In location On the body, Length, And width When we sit.  The front pants hem raises up And back pants hem droops down.  The front crotch becomes more snug.  The back waist On skirts And pants rides down.  The abdomen area bunches up And the buttocks area tightens.", sBodyText)

        InsertHelpRow("Adjustments To sewing patterns can be made To improve the Function, comfort, And the look Of clothing When seated.  Keep In mind though, that these adjustments will result In patterns And clothing that will look unusual When the wearer Is standing.  Darts Or tucks In unusual places can also improve the look Of clothing When seated.  If taking deep darts In the back Or bottom Of the garment, be sure To trim off As much excess fabric As possible To help avoid pressure sores.  Following are suggested pattern changes For the seated figure.", sBodyText)

        InsertHelpH3("Top/Dresses/Jackets", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The tops list for the seated figure reuses some wording from the standing tops list,
        ' such as the placket and snap items, as separate literals.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The center front And center back extension settings can be used To make garments shorter In back And longer In front.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Seated Figure Option On the Measurement Chart screen To draft darts along the center back seam To make a curved back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Front And back closures can be Set independently.  The shoulder placket, back placket, And back overlap closures make dressing easier.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The side placket style allows the top To open completely from the sideseam at armscye To the hem.  If a sleeve Is chosen, a placket will also be drafted along the underarm Of the selected sleeve To allow the sleeve To open completely from sleeve hem To armscye.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For garments that go over the head, increase the front And back neckline depth settings For the jewel neck.  The back gusset closure Is also useful For allowing extra room For the garment To go over the head.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use plastic snaps, magnetic closures, Or hook And loop tape instead of buttons.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This note is placed after the seated tops bullet list and before its two images, so it
        ' falls between the list and SF10/SF7 in the output.
        InsertHelpNoteHTML("The Seated Figure option is not available in the Cameo Bodywear Library.", sBodyText)

        ' The caption "Center Front and Center Back Extension Settings" is passed again later with
        ' SF4. Nothing in this module requires captions to be unique, so a caption alone does not
        ' identify an image.
        sImageName = sImagePath & "articles\adaptiveclothing\SF10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Front and Center Back Extension Settings")

        sImageName = sImagePath & "articles\adaptiveclothing\SF7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seated Figure Option - Center Back Darts")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Pants/Skirts", sBodyText)

        ' This is the first of three bullet lists in a row under the one Pants/Skirts heading.
        ' They cover drop, sideseam and crotch settings, then the seated figure option, then
        ' closures. No row or heading separates them, and each list is its own open/close pair, so
        ' any of the three can be moved or removed without disturbing the others.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Cb/Drop setting to raise the center back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Cf/Drop setting to lower the center front.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Ss/Move setting to decrease the width of the garment across the front and increase the width of the garment across the back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For pants, use a negative front crotch extension setting to shorten the front crotch and reduce bulk.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For pants, use a positive back crotch extension setting to length the back crotch and move the crotch point forward.", sBodyText)
        EndBulletListRowHTML(sBodyText)


        ' This is the second list: seated-figure drafting behaviour.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Seated Figure option on the Measurement Chart screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The seated figure selection will draft optional darts across the front crotch area, at the back hip, and the back knee.  These darts provide guides for reducing bulk in these areas.  The dart uptake can be larger or smaller than the marked dart as needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The seated figure drafts the pants hem longer in front and shorter in back.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For skirts, the seated figure option drafts three optional darts along the center back seam to make a curved back.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This is the third list: closures and the skirt extension settings.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Sideseam Placket or Side Button closures.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The sideseam placket allow the pants to open completely from waist to hem on one or both sides, as needed. Choose Full Elastic or Casing for the waistline and Unfitted for the Waist fit where available to enable the Sideseam Placket closure.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If an opening is not needed from waist to hem, incorporating invisible zippers in either the outseam or inseam from the hemline up to the desired length can help with dressing over a prosthesis or fixator and be completely disguised when closed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The side button closure provides an opening from the waist to the hip on one or both sides of the garment, as needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use plastic snaps, magnetic closures, or hook and loop tape instead of buttons.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For skirts, use the center front and center back extension settings to make the skirt shorter in back and longer in front.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Convertible pant style to create pants with leg bottoms that can be added or removed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Six images close the article in call order: SF2, SF3, SF12, SF1, SF4, SF6. Unlike the
        ' earlier groups, no InsertHelpImageDivider follows before End Sub.
        sImageName = sImagePath & "articles\adaptiveclothing\SF2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Front and Center Back Drop Settings")

        sImageName = sImagePath & "articles\adaptiveclothing\SF3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sideseam Movement Setting")

        sImageName = sImagePath & "articles\adaptiveclothing\SF12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Front and Back Crotch Extension Settings")

        sImageName = sImagePath & "articles\adaptiveclothing\SF1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seated Figure - Pants/Skirts Options")

        sImageName = sImagePath & "articles\adaptiveclothing\SF4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Front and Center Back Extension Settings")

        sImageName = sImagePath & "articles\adaptiveclothing\SF6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side Button Closure")

    End Sub

    ''' <summary>
    ''' Builds the colour blocking tutorial with the same ByRef contract and call-order assembly as
    ''' the other builders. The sections are an introduction with an example image, tools for
    ''' Windows then Mac, choosing an image, building a palette with Windows and Mac sub-steps,
    ''' filling blocks, and a Pattern Editor variant. Every image path here is under
    ''' articles\colorblocking.
    ''' </summary>
    Friend Sub ColorBlockingArticle(ByRef sBodyText As String)

        InsertHelpH1("Color Blocking with Free Tools", sBodyText)

        InsertHelpRow("Color blocking has long been a popular design technique and a great creative outlet. When done thoughtfully in garments it can hide figure flaws and be very slimming. Color blocking is also a great way to use scraps left over from other projects and even recycle worn out garments such as tee shirts and jeans, etc.  Perhaps one of the most famous examples of a color blocked garment is the Mondrian-inspired dress created by Yves St. Laurent in 1965. This deceptively simple dress incorporates the darts and waistline shaping in the seams of the color blocks.", sBodyText)

        ' The first image follows the intro row directly, and a divider separates it from the two
        ' rows that describe what the tutorial needs.
        sImageName = sImagePath & "articles\colorblocking\colorblock1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Yves St. Laurent Mondrian-inspired dress")

        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("This tutorial will teach you the basics of creating color blocked fashion sketches and flats using freeware and tools available in Windows and Mac.  While I will be illustrating these techniques with garment pictures, the tools and techniques work for any item including accessories, quilts, home dec, etc.", sBodyText)

        InsertHelpRow("For this class, you will need a screen capture tool and a graphics editing program. There are free tools that ship with both Windows and Mac so there is nothing else to buy.  See the Additional Resources section at the bottom of the article for details.", sBodyText)

        InsertHelpImageDivider(sBodyText)

        ' The Windows and Mac tool sections share a shape: an H2, a two-item list, then two
        ' screenshots and a divider. The Windows section adds a note between its list and its
        ' images; the Mac section has no matching note.
        InsertHelpH2("Tools for Windows", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Snipping Tool - The Windows Snipping tool is a free screen capture program that ships with some Windows operating systems. The snipping tool can take a snapshot of all or part of your screen. To access snipping tool, go to Start/All Programs/Accessories and click on Snipping Tool. Click on the arrow next to New and choose the desired snipping type and follow the instructions to take the screen snapshot.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Paint - The Windows Paint program ships free with some Windows operating systems.  Paint is a simple graphics program that has shipped with most versions of Windows. You can open, edit, and save .BMP, .JPG, and .PNG files. To access Paint, go to Start/All Programs/Accessories and click on Paint.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This note sits between the Windows list and its screenshots, so it appears before the
        ' Snipping Tool and Paint images.
        InsertHelpNoteHTML("In Windows 10 or Windows 11, you may have to download the Snipping Tool and Paint apps from the Windows store.", sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Windows Snipping Tool")

        sImageName = sImagePath & "articles\colorblocking\colorblock3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Windows Paint")

        InsertHelpImageDivider(sBodyText)

        ' This is the Mac counterpart of the Windows tools section. The missing blank line before
        ' the list open has no effect on the calls.
        InsertHelpH2("Tools for Mac", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Grab - This screen capture tool ships free with Mac OS X. It can take a screen snapshot via a selection, a window, the full screen, or a timed screen. To access Grab, go to Launch Pad/Other and click on Grab. To take a picture of your screen with Grab, launch Grab and choose a command from the Capture menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Paintbrush - This Mac utility is a simple graphics editing program that ships free with the Mac operating system. Paintbrush is a simple editing program that can open, edit, and save .BMP, .JPG, and .PNG files. Open Paintbrush from the Mac Launchpad.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mac Grab")

        sImageName = sImagePath & "articles\colorblocking\colorblock5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mac Paintbrush")

        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("If you have not used a screen capture tool or paint program before, take a few minutes to browse through and try the commands and tools in each program to see how they work.", sBodyText)

        ' The PNG advice is a note placed just before the JPG-versus-PNG comparison image, so the
        ' advice precedes the picture that shows it.
        InsertHelpNoteHTML("Make sure to save your screen captures to the .PNG format. It is a cleaner format and will be easier to fill.", sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "JPG format vs PNG format")

        InsertHelpImageDivider(sBodyText)

        ' The "Select Image" section is a row, a row, a three-step list, another row, then a
        ' single image and a divider.
        InsertHelpH2("Select Image to Color Block", sBodyText)

        InsertHelpRow("Our first step is to select the fashion illustration that we want to color block. If you are more artistic than I am, you can certainly draw your own sketch.", sBodyText)

        InsertHelpRow("To practice these techniques, fashion sketches and flats can be grabbed from pattern company websites such as Vogue Patterns and Kwik Sew.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To choose an image from a website, launch your web browser and go to the site and find the desired image.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Launch your screen capture tool (Snipping tool for Windows or Grab for Mac).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag a selection window around the sketch to capture it an and save it to the .PNG format.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("You can also work with the design sketches that ship with your program. See your program documentation on where these sketches are located.", sBodyText)

        ' This image follows the row about sketches that ship with the program, not the website
        ' capture steps, because of where the call sits.
        sImageName = sImagePath & "articles\colorblocking\colorblock8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open Style Editor sketches in Pattern Editor")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Create the Color Palette", sBodyText)

        ' Long prose rows carry first-person wording from the tutorial text. That wording is part
        ' of the data and does not affect the calls.
        InsertHelpRow("Once you have the image you want to color block, it is time to create your color palette. While you can certainly just select colors from the color wheel in your paint program, I like to create an actual palette that I open in the Paint program and use to fill my blocks.   With this method I can create a coordinating set of colors such as monochromtic or contrasting palettes. There are a whole bunch of places to create or get color palettes including paint company websites and websites that display colors for HTML.", sBodyText)

        InsertHelpRow("One of my favorite sites is Color Schemer. It has a free online gallery of user-created color schemes you can draw inspiration from and use in your color blocking. If you purchase the Color Schemer Studio, you can create and save your own color palettes. Also check out the totally free ColoPix utility from Color Schemer. It allows you to mouse over any area of your screen and lock in the color.", sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock10.png"
        ' The palette-tool screenshot gets its own divider before the rows about saving and
        ' merging colours.
        PlaceArticleImageBelow(sBodyText, sImageName, "Color Schemer Color Pix Tool")

        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("As you find colors you like, use your screen capture tool to select colors and color schemes for your palette. Save them to the .PNG format as you go.", sBodyText)

        InsertHelpRow("Once I have saved the colors for my project, I like to merge them all into one file for ease of use if they are in multiple files. By adding the color palette to the drawing file, you can quickly use the Color Picker tool to select and fill your blocks.", sBodyText)

        ' The Windows and Mac palette steps are sibling H3 subsections under the "Create the Color
        ' Palette" H2. Each has its own list, screenshot and divider.
        InsertHelpH3("Windows Paint", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open the first color file in your Windows Paint program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Ctrl A to select all and then Ctrl C to copy it to the clip board.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open the sketch file and press Ctrl V to paste the color.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "While the color is still selected, move it to the right of your sketch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the small rectangles on the edges of the window to expand the size of your sketch, if necessary.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Adding Color Palette to Windows Paint")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mac Paintbrush", sBodyText)

        ' The Mac list has more steps than the Windows one because canvas resizing is listed as
        ' separate items. The final "Repeat" bullet applies to the paste steps above it.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open your sketch file in Paintbrush.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Go to the Image menu and choose Canvas Size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a percent amount to increase the width of the canvas to accommodate the number of colors in your palette.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open a color file and press Cmd A to select the color and then Cmd C to copy it to the clip board.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Go to the sketch and press Cmd V to paste the color.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "While the color is still selected, move it to the right of your sketch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Repeat this process for each color.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Adding Color Palette to Mac Paintbrush")

        InsertHelpImageDivider(sBodyText)

        ' This note is bracketed by two dividers, one after the Mac screenshot and one directly
        ' after the note, so it stands apart before the next H2.
        InsertHelpNoteHTML("If you have an inspiration image, you can copy and paste it into the file along with your sketch and color palette to guide you in draw the lines to create the block areas.", sBodyText)

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Color Your Blocks", sBodyText)

        InsertHelpRow("Now that you have your image and color palette, it is time to color block. The first step is to add the lines delineating the blocks to color.  For Cameo users, read through the next section on Color Blocking with Pattern Editor.", sBodyText)

        ' The warning is passed as a note, and the explanation of colour bleeding follows as an
        ' ordinary row, so the two render through different helpers.
        InsertHelpNoteHTML("As you are drawing, be very certain to create closed boundaries for your color blocks.", sBodyText)

        InsertHelpRow("If there are any gaps, your color will bleed into the next area. Use the Zoom tools and Line tool to add pixels to fill in the gaps.", sBodyText)

        ' These ten steps follow the procedure in order: draw lines, erase, undo, pick a colour,
        ' fill, undo on bleed, repeat and save. Reordering the calls reorders the instructions.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To add the color blocks, choose the Line tool in you paint program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Set the line size to 1 px (Windows) or stroke to 1 (Mac).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Draw the lines as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Eraser tool to remove any unwanted pixels. In my example, I used the Eraser tool to remove the darts and redraw the neckline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you make a mistake, press Ctrl Z in Windows and Cmd Z on the Mac to undo.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have completed drawing in your blocks, activate the Color Picker tool (looks like an eye dropper) and click on one of the colors in your palette. The Color Picker will set the color you choose as the color for filling.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Activate the Fill tool (looks like a paint bucket) and click inside a block area to fill it with color.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If your color bleeds into another area, you have a gap in the boundary. Immediately undo (Ctrl Z) the fill and close the gap.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Continue picking and filling as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save your work often.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Three result images follow the fill steps: the drawn block lines, the finished dress and
        ' a pants example.
        sImageName = sImagePath & "articles\colorblocking\colorblock13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Color block areas created with Line and Circle tools")

        sImageName = sImagePath & "articles\colorblocking\colorblock14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished dress color block")

        sImageName = sImagePath & "articles\colorblocking\colorblock15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pants color block")

        InsertHelpImageDivider(sBodyText)

        ' The Pattern Editor variant opens with a note, then two rows and one image, and the
        ' builder ends with a divider after that image.
        InsertHelpH2("Color Blocking with Cameo Pattern Editor", sBodyText)

        InsertHelpNoteHTML("This technique also works in Cameo's Pattern Design and the Digital Flat Pattern Editor.", sBodyText)

        InsertHelpRow("If you are a Cameo user and created your style sketch in Style Editor, you can use the Pattern Editor, to add the lines, arcs, or circles for your color blocks before saving it to a PNG file.", sBodyText)

        InsertHelpRow("For the images in the upper right, I merged my inspiration photo into Pattern Editor along with the style sketch that I want to edit. I used the Line and Intersect tools to draw the color blocks I wanted. I added a few circles and changed the neckline to match that of my inspriation picture. I then deleted the photo and saved the file as a .PNG file.", sBodyText)

        sImageName = sImagePath & "articles\colorblocking\colorblock16.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Inspiration image merged in Pattern Editor")

        InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Builds the photo editing tutorial. The sections are preparation, taking the photo, opening
    ''' it, rotating, cropping, enhancing and scaling. Most steps are split into Windows and Mac H3
    ''' subsections with a list, a screenshot and a divider each. Image paths are under
    ''' articles\editphotos and mix .png and .jpg files, and each path is passed exactly as written.
    ''' </summary>
    Friend Sub EditPhotosArticle(ByRef sBodyText As String)

        InsertHelpH1("Editing Digital Photos", sBodyText)

        InsertHelpRow("Most all of us take photos with our digital cameras or smart phones every day.  We often need photos for posting to a business website or for selling items on EBay, Craftster, or Etsy.  Digital photos can also be used for tracing sewing patterns into CAD programs quickly and accurately and for evaluating the fit of garments.", sBodyText)


        InsertHelpRow("But, few of us are professional photographers.  Not to worry though - the best thing about photos from your digital camera or smart phone is that they can be edited using totally free programs available for both Windows and Mac.  The techniques presented in this tutorial can be used to edit photos that you may want to post in forums and other online venues such as Ebay, Facebook or Pinterest or used for digital pattern making.  In this tutorial, we will cover rotating, cropping, scaling, and adjusting the exposure of photos.", sBodyText)


        InsertHelpH2("Preparation", sBodyText)

        ' The requirements are given as separate single-item lists, each followed directly by its
        ' own image and divider, so every item sits right above its picture. Folding them into one
        ' list would push all the images below the combined list.
        InsertHelpRow("For this class you will need:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "a digital camera or smart phone with camera.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto1.jpg"
        PlaceArticleImageBelow(sBodyText, sImageName, "Digital Camera or Smart Phone with Camera")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "a photo editing program such as Photo Gallery that installs free as part of Windows Live Essentials or iPhoto that ships free with the Mac OS.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Photo Editors")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "a graphics drawing and editing program such as Paint that ships free with Windows or Paintbrush a free downloadable program for the Mac OS.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto2a.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Graphics Editors")

        InsertHelpImageDivider(sBodyText)

        ' This note comes after the three required items and before "Also useful", tying the
        ' scaling step to the graphics editors rather than the photo editors.
        InsertHelpNoteHTML("Both Windows Photo Gallery and Mac iPhoto provide tools for rotating, cropping, and adjusting the exposure of your photos.  You will need either Windows Paint or Mac Paintbrush to scale images to specific dimensions.", sBodyText)

        InsertHelpRow("Also useful but not required:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "a tripod to steady your digital camera or smart phone.  There are numerous inexpensive tripods for both digital cameras and smart phones.  You just need a small one that can sit on a counter top or table.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This cameras.png lives under articles\editphotos. The tracing builder uses a file of the
        ' same name under articles\tracepatterns, so the two are separate paths.
        sImageName = sImagePath & "articles\editphotos\cameras.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tripods for Cameras and Smart Phones")


        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "a camera app for your smart phone that has a self timer for delayed shooting.  Search your device’s app store for available apps.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\cameraapp.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Camera app with timer delay")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Take the Photo", sBodyText)

        InsertHelpRow("Take the photos as best you can with good light where possible. After taking your photos, download the photos to your computer and note where the photos are being saved.  This process will vary depending upon your camera or smart phone and the software you use to download the images.", sBodyText)

        ' The note about automatic saving is placed before "Open the Photo", ahead of any editing
        ' steps.
        InsertHelpNoteHTML("Windows Photo Gallery and Mac iPhoto save changes you make to the images automatically.  You can open the image and revert to the original if desired but its best to make a copy of any image you are going to edit if you want to keep the original image.  For Mac iPhoto, you will need to choose Export from the File menu to save the edited image where desired.", sBodyText)

        InsertHelpH2("Open the Photo", sBodyText)

        InsertHelpH3("Windows", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The doubled quotes are how VB writes one quote inside a string literal, so this item
        ' carries a literal span element with a class attribute into the body. Each bullet is a
        ' separate call, so an opening span tag must be closed within the same literal.
        AppendBulletItemHTMLArrow(GetArrowColor(), "For Windows Photo Gallery, go to <span class=""txt-dkbluebold"">Start/All Programs/Photo Gallery</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), " Browse to the location of the image you want to edit and double click on it to open it.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("Mac", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Two spans sit in one item, and each is opened and closed inside this literal.
        AppendBulletItemHTMLArrow(GetArrowColor(), "For Mac iPhoto, launch it from the<span class=""txt-dkbluebold"">Mac Launchpad</span> or the <span class=""txt-dkbluebold"">Finder Applications</span> menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Go to the File menu and choose Import to Library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to the location of the photo you want to import and select and press the Import button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This divider closes the "Open the Photo" section, which has no image of its own.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Rotate the Image", sBodyText)

        InsertHelpRow("First, check the orientation of the photo.  Frequently, digital photos will be sideways or upside down.  If the image is not in the correct orientation, find the Rotate buttons in your photo editor.", sBodyText)

        InsertHelpH3("Windows", sBodyText)

        ' The Windows rotate steps include the upside-down case: two quarter turns in either
        ' direction make a half turn.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Windows Photo Gallery, rotate options include rotate left and rotate right.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the correct rotation for your image.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If your image is upside down, rotate twice in either direction to make it right side up.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate buttons in Windows Photo Gallery")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mac", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Mac rotate steps say to repeat the button until upright, which may take one to three
        ' quarter turns depending on the starting orientation.
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Mac iPhoto, click the Edit button at the bottom of the screen and you then you will see the Rotate button near the upper right of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Rotate button as many times as necessary to rotate the image right side up.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\iphoto1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate in Mac iPhoto")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Crop the Image", sBodyText)

        InsertHelpRow("Your digital photos will also likely be very large and have items visible in the picture that you may not want.", sBodyText)

        InsertHelpH3("Windows", sBodyText)
        ' The crop steps use the same Windows then Mac split, each followed by its own screenshot
        ' and divider.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reduce the size of the image and remove unwanted areas, use the Crop tool.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Windows Photo Gallery, click on the Crop drown down arrow and choose Proportion/Custom from the menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag the grid the around the area of the photo you want to keep.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag the handles to change the size of the grid.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Crop button again to accept the cropped area.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crop settings in Windows Photo Gallery")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mac", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Mac iPhoto, click on the Crop button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Handles will appear around the four corners of the image.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag the handles to crop as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Done button to accept the cropped area.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\iphoto2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Crop settings in Mac iPhoto")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Enhance the Color", sBodyText)

        ' The colour section uses one row for both platforms, then platform-specific H3 lists.
        InsertHelpRow("If your photos are too dark or too light, you can use the Exposure and Color tools in your photo editing program to enhance the image.", sBodyText)

        InsertHelpH3("Windows", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Windows Photo Gallery, click on Fine Tune in the menu bar to show the right side menu if its not visible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On the right side menu, click on Adjust Exposure to drop-down the Exposure tools.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Brightness and Contrast sliders to improve the image as desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Exposure settings in Windows Photo Gallery")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mac", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For Mac iPhoto, click on the Adjust tab in the upper right.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the sliders to adjust your image as desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\iPhoto4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Exposure settings in Mac iPhoto")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Scale the Image", sBodyText)

        ' This row gives example limits in pixels (200 by 400) or file size (400 KB, 1 MB). It
        ' explains why scaling moves from the photo editor to the graphics editor.
        InsertHelpRow("Finally, most forums and online photo posting sites have limitations on the size of the photos you can post.  The size restrictions may be expressed in pixels such as 200 pixels wide and 400 pixels high or by file size such as 400 KB or 1 MB.  To scale your images you will need to use your graphics editor instead of your photo editor.", sBodyText)

        ' This list comes before the platform H3s because it applies to both. The 50% step halves
        ' each dimension; for example, 4000 by 3000 pixels becomes 2000 by 1500, a quarter of the
        ' pixel count.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are intending to post the photo online, resize to the dimensions required for the posting site.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are intending to use the photos for fit analysis, I usually scale 50% in both the horizontal and vertical directions first.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Scale again if needed.  Just be sure not to scale down too far.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You want to see as much detail of the garment as possible without having to scroll around the photo too much.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("Windows", sBodyText)

        ' The Windows list separates older and newer Start-menu paths into two items, then
        ' continues with steps common to both.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are using Paint in Windows 7, go to Start/All Programs/Accessories and click on Paint.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are using Paint in Windows 8, Windows 10, or Windows 11, go to Start/Windows Accessories and click on Paint.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to the location where you saved your photos and open the image.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Both the file size and dimensions will be displayed on the screen at the bottom.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the photo is still too large, you can scale the image in your graphics editor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Resize menu.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\editphoto13.jpg"
        PlaceArticleImageBelow(sBodyText, sImageName, "Resize in Windows Paint")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mac", sBodyText)
        ' The Mac subsection ends with four images in a row: the Paintbrush size dialog, then two
        ' "Finished Image" captions alternating with "Resize in Windows Paint". Captions repeat
        ' with different files.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are using Paintbrush for the Mac, open it from the Mac Launchpad or Applications in Finder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In Paintbrush for Mac, click on the Image menu and choose Image size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The current size of the image will be displayed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\editphotos\iPhoto5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Image size in Mac Paintbrush")

        sImageName = sImagePath & "articles\editphotos\editphoto4.jpg"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Image")

        sImageName = sImagePath & "articles\editphotos\editphoto14.jpg"
        PlaceArticleImageBelow(sBodyText, sImageName, "Resize in Windows Paint")

        sImageName = sImagePath & "articles\editphotos\photo2.jpg"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Image")

        ' This builder ends with a divider after its last image, as the colour blocking builder
        ' also does.
        InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Builds the fabric yardage article. The sections are an introduction, a measurement list,
    ''' blank chart images, a width rule, a length rule with a skirt example, final allowances, and
    ''' conversion charts. Every image call in this builder passes an empty caption, while the other
    ''' five builders pass text.
    ''' </summary>
    Friend Sub FabricCalcArticle(ByRef sBodyText As String)

        InsertHelpH1("Calculate Fabric Yardage", sBodyText)

        InsertHelpRow("Most paper sewing patterns provide an estimate of the amount of yardage needed to complete the project. All Northwind Pattern programs come with a Yardage Calculator that let's you easily determine the exact amount of fabric you need for your style. What do you do when you are away from your computer, do not have the pattern handy, or want to purchase fabric that is a different width than the one called for by the pattern? With a few body measurements and the handy charts below, you can calculate a reasonably accurate yardage estimate for most any garment pattern.", sBodyText)

        InsertHelpRow("Estimating fabric yardage can be a bit scary but it is really quite easy. Before you leave the house, take a few key body measurements and keep them with you when you shop. Print out and fill in the blank chart below. The measurements you will need are as follows:", sBodyText)

        ' These eight measurements are the inputs the later width and length rules draw on, such
        ' as circumferences for width and neck or waist depths for length.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back at Neck to Hip Depth (blouse length)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back at Neck to Knee Depth (dress length)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back at Neck to Floor (long dress length)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist to Knee Depth (skirt/shorts length)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist to Floor (pant length)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Chest Circumference (largest circumference above the waist)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Hip Circumference (largest circumference below the waist)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Overarm Length (sleeve length)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The chart images are placed in call order calc4, calc1, calc2, calc3, each followed by a
        ' divider, so the file numbers do not match the reading order.
        sImageName = sImagePath & "articles\calcfabric\calc4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\calcfabric\calc1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\calcfabric\calc2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\calcfabric\calc3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Determining Width", sBodyText)

        InsertHelpRow("First, determine the minimum fabric width needed for your style.", sBodyText)

        InsertHelpRow("For tops, dresses, and jackets, use the following calculation:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The width rule is the widest circumference plus 4 in (10 cm) ease. For a 46 in hip that
        ' is 50 in, the figure the skirt example later compares against 60 in and 45 in fabric.
        AppendBulletItemHTMLArrow(GetArrowColor(), "largest body circumference (chest or hip) + 4 in (10 cm) for ease", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("For pants and skirts, use the following calculation:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The lower-body rule is the same addition applied only to the largest lower
        ' circumference. For pants or skirts, chest size does not enter.
        AppendBulletItemHTMLArrow(GetArrowColor(), "largest lower body circumference + 4 in (10 cm) for ease", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Cut on the fold, the folded fabric must exceed half the circumference. For a 46 in hip
        ' that is more than 23 in folded, so more than 46 in open.
        InsertHelpRow("These numbers are the minimum fabric width needed to get both front and back across the width of the fabric. If your style is a kimono or dolman sleeve (the sleeve is cut one with the bodice front and back), you need to include your overarm sleeve length in the above calculation. If you have front or back patterns that must be cut on the fold, you will need fabric wide enough to fold in half and still be wider than your largest circumference divided by two.", sBodyText)

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Determining Length", sBodyText)

        InsertHelpRow("After determining the minimum fabric width, you can calculate the length of fabric you will need for your style. In general, if your largest body circumference is wider than the fabric width, you will need to two garment lengths - one for the front and one for the back. For tops with sleeves, add your overarm length or desired finished sleeve length to the length for the front and back. If you are making a dress or skirt with a flared hemline, likely you will need two lengths for the skirt front and back.", sBodyText)

        ' Worked example from these lines: hip 46 in plus 4 in ease gives 50 in. At 60 in wide, 60
        ' ≥ 50, so front and back share one width and a single 18 in length is enough, about 1/2
        ' yd. At 45 in wide, 45 < 50, so front and back each need a length: 2 × 18 = 36 in, which
        ' is 1 yd.
        InsertHelpRow("For example: You are making a skirt that is 18 inches (45 cm) long and your hip circumference is 46 inches (117 cm).", sBodyText)

        ' The two outcomes are separate open/close list pairs rather than one two-item list, so
        ' each is its own list block.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If your fabric is 60 inches (150 cm) wide, you will only need 1/2 yard (45 cm) - the length of your skirt - because you can fit both the skirt front and back across one width of fabric.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If your fabric is only 45 inches (110 cm) wide you will need 1 yard - twice the length of your skirt - because only the front or the back will fit across the width of the fabric.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' These images follow the example, each with its own divider, before "The Final Length".
        sImageName = sImagePath & "articles\calcfabric\calc8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\calcfabric\calc9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("The Final Length", sBodyText)

        InsertHelpRow("Once you have the length needed for the main and largest patterns:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' These are additions on top of the main-pattern length computed above, so they apply
        ' after the width and length steps.
        AppendBulletItemHTMLArrow(GetArrowColor(), "add another 1/4 to 3/8 yard/meter for facings, collars, cuffs, and pockets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "add sufficient length for center front/center back facings and waistbands.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "add a little more yardage if the fabric is likely to shrink, has a nap, one-way design, stripes, or plaids to match.", sBodyText)
        ' An eighth of a yard is 36/8 = 4.5 in (about 11.4 cm). The text rounds this up to 5 in
        ' (13 cm), in line with its own advice to over-estimate.
        AppendBulletItemHTMLArrow(GetArrowColor(), "for ease of calculations, add 5 inches (13 cm) for each additional 1/8 yard. It is always good to over estimate a bit so that you are not scrambling to change the design to fit the amount of available fabric.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("If you are unable to find fabric in the ideal width, use the charts below to determine the length needed for alternate fabric widths.", sBodyText)

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Fabric Conversion Charts", sBodyText)

        InsertHelpRow("The charts below provide equivalent fabric lengths for different fabric widths in both imperial (inches/yards) and metric (centimeters/meters).", sBodyText)

        ' The two conversion charts come first with dividers, followed by a short conversion list
        ' and a final chart.
        sImageName = sImagePath & "articles\calcfabric\calc5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\calcfabric\calc6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("If you are outside the US where the metric system is used, the following conversion chart may be helpful.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' In the conversion list, 1 yd is 36 in, and the listed metre and yard figures are rounded
        ' values for shopping.
        AppendBulletItemHTMLArrow(GetArrowColor(), "1 meter = 1.09 yards or 39 1/2 inches", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "1 yard = 0.9 meters", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The article ends on this chart with no trailing divider, as the adaptive clothing, knits
        ' and tracing builders also do.
        sImageName = sImagePath & "articles\calcfabric\calc7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Builds the stretch knit article. It has an introduction and a note, a gauge section with two
    ''' notes, a single long procedure list, and two images under articles\Knits. It is the shortest
    ''' builder and has no H3 subsections.
    ''' </summary>
    Friend Sub KnitsArticle(ByRef sBodyText As String)

        InsertHelpH1("Adjusting for Stretch Knits", sBodyText)

        InsertHelpRow("Most patterns created in Cameo can be scaled to accommodate the stretch properties of knit fabrics in the Pattern Editor.  If you plan to adapt patterns drafted in the Style Editor to knit fabrics using the Scale tool in the Pattern Editor, we highly recommend that you create the patterns in the Style Editor without seam allowances.  Scale the patterns according to the instructions below and then add seam allowances to the patterns in the Pattern Editor.  Otherwise, the seam allowances will also shrink and become difficult to maintain.", sBodyText)

        ' This note embeds a span with a class attribute. As elsewhere, doubled quotes produce
        ' single quotes in the literal, and the span must close within the same literal.
        InsertHelpNoteHTML("The Men's, Children's, Knits, and Bodywear Libraries have a Stretch Type setting that can be used to adjust the patterns for stretch automatically in the Style Editor.  The Stretch Type setting is on the <span class=""txt-dkbluebold"">SETTINGS</span> tab. Review the Settings Help for details on how to determine and use the Stretch Type setting.", sBodyText)

        InsertHelpH2("Stretch Gauge", sBodyText)

        ' Two notes in a row come before the gauge instructions, so both caveats come ahead of the
        ' measuring steps.
        InsertHelpNoteHTML("Percentage of stretch is an estimate only and will vary with the type of fabric selected.  The percentages to scale the patterns are guidelines only and can be adjusted as desired.", sBodyText)

        InsertHelpNoteHTML("Shrinking in the vertical direction is only applied when the garment is held in place, such as a one-piece swimsuit, bodysuit, or pants with a stirrup. Otherwise, shrinking the patterns in the vertical direction may make them too short.", sBodyText)

        InsertHelpRow("To determine the amount of stretch for a particular fabric, print the Stretch Gauge at full scale and then follow the instructions below.  The <span class=""txt-dkbluebold"">STRETCH GAUGE</span> can be found in the your program <span class=""txt-dkbluebold"">HELP</span> folder.", sBodyText)

        InsertHelpRow("The stretch gauge is also available as an PDF formatted file in the Examples folder.  This file can be opened in Adobe Reader printed.", sBodyText)

        InsertHelpRow("To determine the amount of stretch:", sBodyText)

        ' This single list covers both measuring and applying the result in Pattern Editor. The
        ' steps are order-dependent: measure horizontally, then vertically, remove seam
        ' allowances, and only then scale.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Fold a square of knit fabric in half crosswise (perpendicular to the selvage).", sBodyText)
        ' The percentage is read against this 5 in mark. A swatch that relaxes at 6.25 in has
        ' stretched 1.25 / 5 = 25%, and one at 7.5 in has stretched 2.5 / 5 = 50%.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Mark a section along the foldline 5 inches (12.5 cm) wide.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Hold the swatch firmly at the left side of the gauge and stretch without distorting the swatch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Parallel folds will appear when the swatch is distorted.  Relax swatch until folds disappear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Note the percentage the swatch stretched beyond the original length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Release the swatch.  If it returns to the original length, then it has excellent recovery properties.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If it does not, it may bag and stretch out of shape over time.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To determine the vertical stretch, repeat the process  folding the swatch in half lengthwise (parallel to the selvage).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To apply the results to your patterns, open the pattern file in Pattern Editor.", sBodyText)
        ' The whole text of this bullet is wrapped in a span with the txt-dkgraybold class. The
        ' markup is part of the literal and is balanced within this one call.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkgraybold"">Make certain to remove all seam allowances prior to scaling.</span>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Select All (SA) and then choose Scale (SZ) from the Scale menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Uncheck the Proportional box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the results for both vertical and horizontal stretch in the corresponding boxes and press Apply.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The two images follow the list without a divider between them or after them.
        sImageName = sImagePath & "articles\Knits\knits1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scaling Patterns for Stretch in Pattern Editor")

        sImageName = sImagePath & "articles\Knits\knits2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Stretch Type Setting in Libraries")

    End Sub

    ''' <summary>
    ''' Builds the pattern tracing tutorial, the longest builder. The sections are an introduction,
    ''' preparation and curve marking, calibration squares, photographing, tracing in Trace Mode,
    ''' aligning grainlines, scaling, and finishing. Nearly every list is followed by its own image
    ''' and divider. Image paths are under articles\tracepatterns.
    ''' </summary>
    Friend Sub TracingPatternsArticle(ByRef sBodyText As String)

        InsertHelpH1("Trace Digital Patterns", sBodyText)

        InsertHelpRow("If you have a library of paper patterns that you have collected over the years, you can preserve those patterns and more easily reuse them by tracing them into a cad program.", sBodyText)

        InsertHelpRow("Digitizing or tracing patterns is a fairly simple process that can produce extremely accurate patterns.", sBodyText)

        InsertHelpRow("You will need a digital camera or smart phone with a camera to photograph your paper patterns.  A tripod to steady your camera is also useful.", sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\paperpatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tracing Patterns")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Preparing to Trace a Pattern", sBodyText)

        InsertHelpRow("Our Cameo and Cameo programs use an arc that is part of a circle to create curves.", sBodyText)

        InsertHelpRow("Other programs such as Illustrator or AutoCAD may use beziers or splines, but we have found that patterns created with circular arcs are easier to work with and actually sew much better.", sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\circulararcs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Circular Arcs")

        InsertHelpImageDivider(sBodyText)

        ' Each arc needs three points. Marking one point at the deepest part between two end
        ' points gives the three needed, and each further mark between an end point and the
        ' previous mark supplies another arc.
        InsertHelpRow("Depending upon the complexity of the curved areas on your pattern, it may be helpful to mark complex curves on a pattern prior to tracing.  Our software programs use arcs to create curves and each arc needs three points. By placing points along the curves on the pattern as suggested, you can more easily use the Arc (AR) command to trace the shape. To mark arcs, follow Figures 1-4.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' These steps refer to Figures 1 to 4, which the two images after this list are meant to
        ' show, so keep the list directly above them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Place a ruler against the two farthest points of the curved shape. Mark a point at the deepest part of the curve (Figure 1).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Place the ruler against one of the farthest points of the curve and the point just marked. Place a point at the deepest part of this curve.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Continue placing the ruler and marking as many points as needed to accurately define the curved shape (Figures 2 and 3).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Figure 4 shows points needed to trace the armscye shape. Two arcs can now be traced to create an extremely accurate representation of the curve.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\markcurves.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mark Curves")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\arcsmarked.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Circular Arcs")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Calibration Squares", sBodyText)

        ' This row explains why calibration squares are needed. The known length is what makes
        ' rescaling after tracing possible.
        InsertHelpRow("It is not possible to take photographs of patterns to their actual size and scale and so they must be rescaled after tracing.  In order to accurately rescale the traced patterns, you will need a line of known size to compare to the same object after its been traced.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The list gives the square sizes, 1 in and 2 in. These are the known lengths later
        ' entered as Scale TO.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Calibration squares are a simple way to add objects of known size to each pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "I cut calibration squares from colored file folders or card stock.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A few one-inch squares and two-inch squares are usually sufficient for any pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Cut as many as you need and place inside the perimeter of one pattern in each photo.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\patternscale.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Original Pattern Scale")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\calibrationsquares.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calibration Squares")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Taking the Digital Photograph", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Prior to photographing your patterns, iron each pattern piece flat.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Lay the patterns out flat on the floor or table top. If photographing tissue paper, lay them on top of a light colored background such as a large sheet.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also tape them to a blank wall, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure each pattern has a calibration square.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the digital photograph straight on using a tripod if possible.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Upload the images from your camera or smart phone to your computer.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the <span class=""txt-dkbluebold"">Editing Digital Photographs</span> article on the Articles tab for help in taking digital photos. You may need to lighten the photos in your graphics editing software.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This "DO NOT" note is also passed after the first tracing steps. Both literals carry two
        ' leading spaces inside the span.
        InsertHelpNoteHTML("<span class=""txt-dkredbold"">  DO NOT</span> change the scale of the photographs.", sBodyText)

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\cameras.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Digital Cameras")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\donotscale.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Do Not Scale Photographs")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Tracing the Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The tracing section is split into short lists, each immediately followed by the
        ' screenshot it describes and a divider, so each instruction stays next to its picture.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Open the pattern file to trace in the Pattern Editor. The file format can be a BMP, JPG, or PNG type file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "I recommend converting image files to the PNG format in your image editor.  The quality of the image is usually higher.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpNoteHTML("<span class=""txt-dkredbold"">  DO NOT</span> change the scale of the photographs.", sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\patternfile.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open the Image File")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Trace Mode is turned on here and off again at the end of the section, and both steps use
        ' the same tracemode.png image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Trace Mode (TR) in the Utilities menu to turn on Trace Mode.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Trace Mode will set the line color to deep pink and the line width to 5. These settings will make it easier to see the lines and arcs against the pattern image.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Trace Mode will also lock the pattern image in place so it cannot be accidentally moved.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\tracemode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Turn on Trace Mode")

        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\objectsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Trace Mode Settings")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Line (LI), Arc (AR) and Point (PO) tools in the Create menu to trace around the pattern.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\createmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Menu")

        InsertHelpImageDivider(sBodyText)

        ' This list repeats the snapping advice for connecting lines and arcs at each
        ' intersection, just before the zoom image.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If using lines and arcs, be sure to use Snap Near Point (right mouse button) to connect the lines and arcs at each intersection. Review the Help guide on Clicking vs Snapping if you are new to using Pattern Editor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Zoom tools to zoom into each area to place objects precisely.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\zoompattern.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zoom Window")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are tracing a multi-size pattern, you can change colors on the bottom bar for each size as you trace around the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\changecolors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Colors")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Be sure to trace the grainline, marking symbols, and calibration square.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\tracedpattern.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Traced Pattern")

        InsertHelpImageDivider(sBodyText)

        ' The final tracing list turns Trace Mode off and deletes the image. It comes after the
        ' grainline and calibration square have been traced, matching the order of the steps
        ' above.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have completed tracing the patterns, choose Trace Mode (TR) from the Utilities menu to turn off trace mode.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose YES to delete the image.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' tracemode.png is placed a second time with a different caption, so the same file serves
        ' as both the on and the off illustration.
        sImageName = sImagePath & "articles\tracepatterns\tracemode.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Turn Off Trace Mode")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Align the Grainlines", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Alignment is per pattern, as the third bullet says, so the vertical line is drawn and
        ' deleted once for each pattern.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Draw an exactly vertical line near the pattern and use the Align (AL) tool to align the grainline vertically on the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select and delete the vertical line after aligning the pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You will need to align each pattern separately.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\align.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Align Grainline")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Scaling the Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The scale comes from two lengths: the traced side of a calibration square (Scale FROM)
        ' and its true length (Scale TO). For example, a 1 in square that traces at 0.25 in gives
        ' 1 / 0.25 = 4, a fourfold enlargement.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To scale the patterns accurately, choose Calculate and Scale (CT) from the Utilities menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select one side of the calibration square.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Plus sign next to the Scale FROM box to place the length of the selected object in the box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the original length of one side of your calibration square as the Scale TO.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the patterns to scale. They will turn red once selected.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Apply button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Your patterns should now be the exact scale they are on paper.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\calcscale.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate and Scale")

        InsertHelpImageDivider(sBodyText)

        ' The before and after images sit together with no divider between them, then one divider
        ' closes the pair.
        sImageName = sImagePath & "articles\tracepatterns\scalebefore.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scale Before")

        sImageName = sImagePath & "articles\tracepatterns\scaleafter.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scale After")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Finishing the Patterns", sBodyText)

        ' The finishing lists run in order: true the lines and add seam allowances, delete the
        ' standard points, then set line properties, add text and save.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use Move Point (MP), Intersect (IN) and other editing tools to true the patterns where needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you have traced a pattern without seam allowances, use the Offset (OF) and Intersect (IN) tools to add seam allowances.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Selecting by type and deleting removes only the points selected that way, which is why
        ' the Delete step comes right after the Apply step.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you have placed standard points that are no longer needed, choose Select Objects by Type (BF) from the Select menu.  Check the Points box, press Apply, and close the docker.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Delete key to remove the selected standard points.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\tracepatterns\selectobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Objects by Type")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Select All (SA) and then choose Change Object Settings from the Utilities menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Set the desired line color and line width and press Apply.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Text (TE) tool to add any desired text.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The builder ends with three images and no trailing divider.
        sImageName = sImagePath & "articles\tracepatterns\changeproperties.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Object Properties")

        sImageName = sImagePath & "articles\tracepatterns\text.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Text")

        sImageName = sImagePath & "articles\tracepatterns\finishedpattern.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "The Finished Pattern")

    End Sub

End Module
