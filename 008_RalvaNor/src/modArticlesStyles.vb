' Builds the bodies of several long help articles, one Sub per article, by making a fixed,
' scripted series of calls to header, row, bullet-list, image and divider helpers, each handed the
' caller's sBodyText. Every article Sub starts with one InsertHelpH1 call and then mixes H2/H3
' headers, InsertHelpRow paragraphs, Create/Append/End bullet-list groups, and
' PlaceArticleImageBelow images, with InsertHelpImageDivider between sections. Image paths are
' formed by joining the read-only sImagePath root to a relative file name and storing the result
' in the shared sImageName field just before each image call. The Subs do not call each other and
' need no call order. The only state they share is sImageName, which each Sub assigns before every
' use, plus the two read-only fields.
Imports RalvaNor.modGlobals
Imports RalvaNor.modHTML
Imports RalvaNor.modHelpHTML

''' <summary>
''' As a Module, every field and Sub here is Shared, so the three fields below are single copies
''' used by all article Subs. The Subs are Friend, so only code in the same assembly can call them.
''' The Imports above let members of those modules be named without a module prefix.
''' </summary>
Module modArticlesStyles

    ''' <summary>
    ''' Evaluated once, when the module's shared fields are first initialised, so it captures
    ''' gsSystemPath as it is at that moment; if gsSystemPath is changed later, this path keeps the
    ''' old value. The trailing backslash lets each relative name be appended directly: with
    ''' gsSystemPath "C:\Prog" this is "C:\Prog\Help\Images\", and a relative name such as
    ''' articles\collaranatomy\collarpics.png then gives
    ''' "C:\Prog\Help\Images\articles\collaranatomy\collarpics.png". No trimming is done, so a
    ''' gsSystemPath that already ends in a backslash yields two in a row at that point.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Passed unchanged as the first argument of every CreateBulletListRowHTML call in this module,
    ''' so every bullet list gets the same value. It is held as a String and goes to the helper as
    ''' text, not as a number.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Scratch holder for the full path of the next image. Because it is module-level, it outlives
    ''' each call and still holds the last path used after an article Sub returns. Every Sub assigns
    ''' it immediately before each PlaceArticleImageBelow call, so no article relies on a value left
    ''' behind by another.
    ''' </summary>
    Private sImageName As String

    ''' <summary>
    ''' Builds the collar article: an H1, four introduction rows and a picture, then three sections
    ''' (categories, classifications, terminology). Each section opens with a divider and an H2 and
    ''' ends with one or more images. sBodyText is ByRef, so any new string assigned to it here, or
    ''' passed back through a ByRef helper parameter, is what the caller's variable holds after
    ''' return.
    ''' </summary>
    Friend Sub AnatomyCollarsArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Anatomy of the Collar", sBodyText)

        ' The introduction is four consecutive InsertHelpRow calls, one paragraph per call.
        ' Splitting or merging paragraphs therefore means adding or removing a call, not putting
        ' break markup inside the literal.
        InsertHelpRow("Collars are both functional and decorative features sewn to the neckline of a garment. as decoration, the collar is often the focal point of the garment drawing the eye upward to frame the face. as a functional feature, collars often provide warmth and protection from the elements.", sBodyText)
        InsertHelpRow("Both the neckline and outer edge of a collar contribute to its overall appearance. Collars can be wide or narrow, flat or rolled, cut-on or sewn-on. The outside edge of the collar can be straight, curved, scalloped, or pointed.", sBodyText)
        InsertHelpRow("Collars typically consist of an upper collar, an under collar, and interfacing. They can be cut on the lengthwise, crosswise, or bias grainlines depending upon the desired effect and the type of fabric selected.", sBodyText)
        InsertHelpRow("This article describes the anatomy of the collar, terminology, and style options.", sBodyText)

        ' The path is built by plain concatenation, so the relative part must not begin with a
        ' backslash, because sImagePath already ends in one.
        sImageName = sImagePath & "articles\collaranatomy\collarpics.png"
        ' The argument order differs from the other helpers. PlaceArticleImageBelow takes
        ' sBodyText first and the path second, while the header, row, divider and list helpers
        ' take sBodyText last. The third argument is empty here; elsewhere in this module a short
        ' title string goes there.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Collar Categories", sBodyText)

        ' The lead-in row promises five categories, and exactly five AppendBulletItemHTMLArrow
        ' calls follow before the list is closed, so adding or removing an item means updating
        ' this count in the text too.
        InsertHelpRow("Collars typically fall into five main categories:", sBodyText)
        ' Opens a list group. Within this module, every CreateBulletListRowHTML is closed by an
        ' EndBulletListRowHTML before any header, row, divider or image call is made, and lists
        ' are never nested; keep that pairing when adding items.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor() is called afresh for every item rather than stored once, so each bullet
        ' uses whatever it returns at that moment. The doubled quotes in class=""txt-dkbluebold""
        ' are the VB escape for a single quote character, so the text handed on reads
        ' class="txt-dkbluebold". Because these strings already carry HTML tags, any new text
        ' written into them should be written as HTML.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">STAND COLLAR</span>: collar that has no fall or roll. It stands straight up from the neck edge.  Examples include the mandarin or Nehru.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">FLAT COLLAR</span>: (also called non-convertible) the neckline edge of this collar closely conforms to the neckline edge of the garment. When the garment is unbuttoned, the collar stays in place.  One example is the Peter Pan collar.", sBodyText)
        ' The apostrophe in this literal is a typographic one, not the ASCII character, and it is
        ' passed on exactly as written.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ROLLED COLLAR</span>: collar that has both a stand and fall integrated into the collar. The shape of the collar’s neckline edge that attaches to the back neckline of the garment determines the amount of roll a collar will have. in general, he straighter the neckline edge of the collar, the greater the amount of roll at the back neck. Examples include the convertible or shirt collar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SHAWL COLLAR</span>: collar that is cut on or connected to the bodice.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NOTCHED COLLAR</span>: two piece collar attached to a cut on lapel.", sBodyText)
        ' Closes the category list; the image request that follows comes after the close, as it
        ' does after every list in this module.
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\collaranatomy\collar1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Collar Classifications", sBodyText)

        ' The lead-in says the neckline seam has two basic shapes; the two items below and the two
        ' images placed after the list cover one shape each.
        InsertHelpRow("For sewn-on collars, the neckline seam of the collar will have one of two basic shapes regardless of the shape or design of the collar styleline.", sBodyText)
        ' Same list pattern as above: open, items each with a fresh GetArrowColor() call, close.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NON-CONVERTIBLE COLLAR</span>: closely follows the actual shape of the neckline.  This type of collar will stay in place when the garment is not buttoned.  The Peter Pan collar is the most common example of this type of collar.  The Peter Pan collar is drafted from the shape of the front and back neckline seams.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">CONVERTIBLE COLLAR</span>: the neckline edge of the collar does not conform to the neckline edge of the garment. It is typically straight or convex. Convertible collars are designed to be worn with the garment open or closed. When in the closed position, this collar appears similar to a half roll collar. When worn open, the front of the garment folds back to assume the appearance of revers and the collar has a notched design. Convertible collars are usually sewn with a facing attached to the bodice front so the garment will have a finished appearance either way it is worn or sewn to a separate stand", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two images in a row reuse sImageName, so the order must stay assign, call, assign, call.
        ' If both assignments were made first, only the second path would ever reach
        ' PlaceArticleImageBelow.
        sImageName = sImagePath & "articles\collaranatomy\collar6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\collaranatomy\collar5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Collar Terminology", sBodyText)

        ' Unlike the two earlier sections, this list has no lead-in row; the H2 is followed
        ' directly by the list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">NECKLINE EDGE</span>: the side of the collar that sews to the neckline of the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">STAND</span>: the portion of the collar that rises up from the neckline edge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">FALL</span>: the visible portion of the collar that falls back down over the collar stand", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">STYLE LINE</span>: the outer edge of the collar that defines the design of the collar and where trim may be added.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ROLL LINE</span>: The actual point along which the roll appears when collar is being worn. It may be imaginary or pressed into a flat edge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">BREAK POINT</span>: indicates the point where the lapel or revere, which is cut on the bodice, starts to fold back to form the lapel.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Three images end the article with no trailing divider, which matches how the other
        ' articles in this module end.
        sImageName = sImagePath & "articles\collaranatomy\collar2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\collaranatomy\collar3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\collaranatomy\collar4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Builds the longest article, on darts. It uses the same call pattern as the collar article
    ''' but relies on many short lists, most of them followed by an image whose third argument is a
    ''' title string such as "Darts" or "Dart Points". The sections run from what darts are, through
    ''' how they are formed, dart points, angle, uptake, placement, and working versus design darts,
    ''' to trueing and folding direction. It ends with a closing row and a titled image.
    ''' </summary>
    Friend Sub AnatomyDartsArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Anatomy of the Dart", sBodyText)

        ' The opening rows and images alternate: a row, two images, a second row, one image. This
        ' keeps each paragraph next to the pictures it refers to.
        InsertHelpRow("Darts - Ugh!  Nobody seems to like them.  When I first started sewing, at the age of five, I made dresses for my Barbie dolls.  They consisted of a rectangle of fabric with a holes cut for the head and arms.", sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        ' Placed directly after darts1.png with no row between them, so these two images are
        ' requested back to back.
        sImageName = sImagePath & "articles\dartanatomy\angryken.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpRow("To show off Barbie's figure, I needed to add darts.  But, at the time I knew nothing about darts.", sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("So...what exactly are darts?", sBodyText)

        ' A single-item list. Even one point goes through the list helpers here, giving it the
        ' same treatment as the longer lists.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts are triangular-shaped folds of fabric essential in molding a two-dimensional piece of fabric over a three-dimensional body where it bulges.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts3.png"
        ' From this image on, the third argument mostly carries a title instead of an empty
        ' string. The title is a literal passed straight through, so it can differ from the H2
        ' text.
        PlaceArticleImageBelow(sBodyText, sImageName, "Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' The next several blocks repeat a fixed pattern with no H2 between them: open list, one
        ' item, close list, image, divider. They therefore stay under the "So...what exactly are
        ' darts?" heading.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Typical body bulges are the bustline, hipline, shoulder blades, abdomen, buttocks, and elbows.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Body Bulges")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts can come to a single point such as side bust or back shoulder darts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts can also be pointed on each end such as waistline darts for sheath styles.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' Same one-item pattern; the image that follows is titled to match this item rather than
        ' the section heading.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Body deformities such as dowager hump may also produce bulges.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\dowagerhump.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dowager Hump")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' The only item is wrapped entirely in the bold span, and no image follows it. The next
        ' call is a plain row that continues the point.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">If you have body bulges, you NEED darts.</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' A plain row placed between the emphasised list and the "Also Darts" image. It introduces
        ' the image that follows without a heading.
        InsertHelpRow("What you many not realize is that many seams in a garment are some type of dart.  Side seams, shoulder seams, and sleeve underarm seams are also darts.  Any seam that is changing the garment from a larger circumference to a smaller circumference is, in effect, darting that area of the garment.", sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Also Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What are dart equivalents?", sBodyText)

        ' The lead-in row precedes the four-item list; together they are followed by one image
        ' titled for the whole section.
        InsertHelpRow("If you are not a fan of the lowly dart, it can be converted from a triangular shaped fold of fabric to other design devices known as dart equivalents.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dart equivalents include flare, gathers, pleats, princess seams, and tucks.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dart equivalents provide all sorts of design possibilities while still improving the fit of the garment on the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dart equivalents change the way the fabric is controlled over the body bulges but still point toward the apex (highest point) of the bulge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Fabric stretch can also be used as a dart equivalent but that is a subject for a different article.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Darts Equivalents")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Why use darts?", sBodyText)

        ' The seven-item list for "Why use darts?" is followed by a row instead of an image, and
        ' that row leads into the divider before the next H2.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts and dart equivalents are both functional and decorative.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Placement and number of darts can be used to create an unlimted number of different styles.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts can be used very effectively in shaping fabric to the body to create better fitting garments, hide figure flaws, and enhance figure strengths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Front bodice darts are used to control fabric over the breats.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt and pant waistline darts are used to shape fabric between the waistline and hipline.   ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Back darts can be used to accommodate dowager hump, scoliosis, and other back body shape characteristics.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts can be used to accommodate a pregnant belly as it grows.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("Darts are really not that difficult to understand but they are essential to the styling and fit of any garment.  A few key terms will help you to better understand the concept of darts so that you can use them more effectively in all the garments you design and fit.", sBodyText)

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' An H2 placed straight after the divider, with the same effect as the other H2 calls.
        InsertHelpH2("How are darts formed?", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The three "How are darts formed?" blocks each end with an image titled for the dart they
        ' describe. The measurement pairs named in the text (chest and waist, front and back
        ' shoulder, waist and hip) are prose only; nothing in this Sub computes them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "For the front bodice, the size of the bust and waist darts are initially calculated based on the difference between the chest circumference and the waist circumference.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Additional measurements such as the under bust or high bust can be used to increase or decrease the size of the bust dart to account for the size and volume of the breasts.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Front Bodice Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder dart is determined by the difference between the front and back shoulder widths and lengths.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The front and back shoulder slope measurements also influence the size of a back shoulder dart.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Back Shoulder Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' The last block of the formation section ends with the skirt waistline image and a
        ' divider before the next H2.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Pants and skirt waistline darts are formed based on the difference between the waist and hip circumference.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Skirt Waistline Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What are dart points?", sBodyText)

        ' A one-item definition list, then an image, a divider, a five-item list and a second
        ' image. Both images carry the same title, "Dart Points"; titles here need not be unique.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The dart point is the end point of the dart where the two dart legs meet to form a triangle.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Points")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The dart point must always point to the body bulge it controls or the fabric will not be controlled where it is needed most.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Bust darts always point toward the apex of the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back shoulder dart always points toward the shoulder blades.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back bodice waist darts always point toward the shoulder blades.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Pant and skirt waistline darts always point toward the hip depth.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Points")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What is the dart angle and why should you care?", sBodyText)
        ' A row placed between an H2 and its list, used as a one-line warning ahead of the angle
        ' material.
        InsertHelpRow("(Warning: a little scary geometry here.)", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The dart angle is the angle formed where the two dart legs meet to form the dart point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dart angles (like all other angles in geometry) are expressed in degrees or a portion of a circle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To make patterns and transfer darts to create new styles, it is not required to know the actual angle of the dart in degrees so long as the dart angle is preserved when moving the dart to a new location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The angle of the dart must not change in order to maintain the fit of the garment.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' In this section the divider follows the image directly, but the call order of image then
        ' divider is the same as elsewhere.
        sImageName = sImagePath & "articles\dartanatomy\darts15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Angles")
        InsertHelpImageDivider(sBodyText)

        ' A one-item list between two "Dart Angles" images; each image path is assigned right
        ' before its own call.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as the size or volume of the body bulge increases, the dart angle must also increase to accommodate the size of the area it covers.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts16.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Angles")
        InsertHelpImageDivider(sBodyText)

        ' The three items here explain the two images that follow, which are requested back to
        ' back with different titles.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The length of the dart legs will vary depending upon the position of the apex (highest point) of the bulge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The width between the dart legs will also vary depending upon the distance from the dart point to the end of the dart legs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The length of the dart legs and the width across the end of the dart are not relevant when transferring darts to new locations on the pattern and preserving the fit of the garment.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts17.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Leg Length")
        sImageName = sImagePath & "articles\dartanatomy\darts18.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart End Width")

        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What is dart uptake?", sBodyText)
        ' A two-item uptake list followed by a single titled image and a divider before the
        ' placement H2.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dart uptake is the excess fabric removed when the dart is sewn to control the fit of the garment over the body bulge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The uptake amount is directly controlled by the differences between the measurements where the body bulges.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts19.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Uptake")

        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("How are darts placed?", sBodyText)

        ' The four placement items are followed by two images. The second image's title is the
        ' longest title in the module, a single literal with no markup.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Front bodice darts are typically placed at the side bust or shoulder and the waistline in the fitting garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once the fitting garments have been perfected, the dart legs can be transferred (also called rotated) to almost any location on the perimeter of the pattern so long as the dart point still points toward the body bulge and the dart angle is the same in the new location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The length of the dart legs and the width across the end of the dart will vary as the distance between the bulge apex and the perimeter changes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The length of the dart legs and the width across the end of the darts do not in any way change the fit of the final garment so long as the angle of the dart and position of the dart point is maintained.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts20.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Locations")
        sImageName = sImagePath & "articles\dartanatomy\darts21.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side bodice dart rotated to new locations dart angles are exactly the same")

        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What are working darts versus design darts?", sBodyText)
        ' A lead-in row names the two kinds of dart, and the two items of the list below define
        ' them in the same order.
        InsertHelpRow("There are two types of darts to know - working darts and design darts.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Working darts are darts drafted to the apex of the body bulge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Design darts are darts whose dart point has been moved away from the apex to create a smoother, more natural looking garment.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts22.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Working vs Design Darts")
        InsertHelpImageDivider(sBodyText)

        ' Each of the next two blocks is a list followed by a titled image. The bust-point block
        ' sits between the working-versus-design image and the design-dart list, so they read as
        ' one topic without a new H2.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For front bust darts, the working dart point is drafted exactly to the bust apex.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The bust apex is determined by the shoulder/neckline to bust point vertical measurement and the bust point to bust point horizontal measurement.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\BustPtMeas.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point Measurements")
        InsertHelpImageDivider(sBodyText)

        ' The last items of this five-item list describe what happens when a design dart is moved.
        ' The image that follows is titled to match that point.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Back shoulder working darts are drafted to the apex of the back shoulder blade.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Working darts on lower body garments are drafted to the hip depth or the location below the waistline where the circumference of the body is greatest.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Design darts allow the body bulges to relax into the space created for the bulge and not call attention to the bulge itself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once the dart point has been moved from the apex, the dart becomes a design dart.  It can no longer be used to transfer the dart uptake to other areas of the pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If a design dart is transferred to a new location, the garment will no longer fit correctly.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts23.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Angle Changes in Design Darts")

        InsertHelpImageDivider(sBodyText)
        ' The "following table" this row mentions is the image placed next (darts26.png), not an
        ' HTML table; that image is requested with an empty third argument.
        InsertHelpRow("The following table provides a guideline for placement of the bust dart point in relation to the bust apex.", sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts26.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("What is trueing a dart?", sBodyText)
        ' This row points ahead to "the following guidelines". Those are the bullet list that
        ' comes after the next image and divider, not the image itself, so the row, image, divider
        ' and list should stay in this order.
        InsertHelpRow("The wide end of the dart must be shaped such that when the dart is folded and stitched, the stitching lines for the dart end match those of the seam line it folds into.  This shaping of the dart end is called trueing the dart.  The following guidelines can be used to determine which way to fold and stitch the dart.", sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts24.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Four folding rules; the image after the list is titled for folding direction and
        ' illustrates them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Horizontal darts, pleats, and tucks (side bust, center, french, armscye,  neckline, elbow) fold down toward the bottom of the pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Vertical darts, pleats, and tucks (shoulder, waist) fold toward the center line of the pattern (center front or center back).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Folding vertical darts toward the centers places the bulk of the dart in the flat areas of the body and is usually more flattering.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Decorative darts, pleats, and tucks are folded according to the dictates of the design or style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\dartanatomy\darts25.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Directions for Folding Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' A closing row and image; the last title string, with its exclamation mark, is passed
        ' through as written.
        InsertHelpRow("So, now you know all you need to know about darts.  Go forth, design, and do not fear the dart!", sBodyText)
        sImageName = sImagePath & "articles\dartanatomy\darts27.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Oh! the possibilities!")

    End Sub

    ''' <summary>
    ''' Builds the pocket article from headers, rows, images and dividers only; it makes no
    ''' list-helper calls. InsertHelpH3 is used for two sub-headings under the flat-pocket section.
    ''' The sections cover flat, expandable, inside and integrated pockets, and a divider comes
    ''' before each H2 after the first.
    ''' </summary>
    Friend Sub AnatomyPocketsArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Anatomy of the Pocket", sBodyText)

        ' Two introduction rows come before the opening image, with no heading between them and
        ' the H1.
        InsertHelpRow("A pocket can be both functional and decorative.  The combination and configuration of pockets is unlimited.  This article describes the anatomy of the pocket, types of pockets and their suggested uses.  When designing pockets for your garments, we recommend that you use your fit garments as a guide to pocket size and placement.  You can also measure pockets on existing garments for size and placement.", sBodyText)

        InsertHelpRow("Flat and expandable pockets can be sewn to tops, jackets, dresses, pants, and skirts in any location desired. Any embellishment such as embroidery should be completed on the pocket prior to attaching it to the garment.", sBodyText)

        ' The opening image carries a title, unlike the opening images of the collar and sleeve
        ' articles, which pass an empty string.
        sImageName = sImagePath & "articles\pocketanatomy\pocketpics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pockets, pockets, pockets")

        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Flat Pockets", sBodyText)
        ' Two rows describe flat pockets before their first image; each row is a separate
        ' paragraph call.
        InsertHelpRow("The Angled, Banded, Cargo, Chevron, Diamond, Hoodie, Jeans, Patch, Pleated, Pointed, Round, Scalloped, Tab, Tulip, and Zip Patch pockets are all flat types meaning they are not expandable. These pockets can be made to any height and width needed.  They can be sewn to the exterior of the garment as well as to a lining inside the garment.", sBodyText)
        InsertHelpRow("These pockets are useful for slim items such as a notepad, business cards, ID, badges, and cell phones.  Most of the pockets have alternate stitching lines for rounded or mitered corners.  Flat pockets can be stacked on top of each other to create multiple storage areas.  Smaller pockets can also be sewn to the inside of larger ones to create storage for money, credit cards, or cell phones.", sBodyText)
        sImageName = sImagePath & "articles\pocketanatomy\pockets1.png"
        ' Titled "Flat Pockets", the same title used again at the end of this section.
        PlaceArticleImageBelow(sBodyText, sImageName, "Flat Pockets")

        ' insert header
        InsertHelpH3("Security", sBodyText)
        InsertHelpRow("Flaps, tabs, buttons, snaps, snap tape, or hook and loop tape can be attached to make pockets more secure.  Flaps can be attached leaving a media port opening for head phones.  Decorative exposed zippers and invisible zippers can also be used.  Elastic can be inserted into the upper hem of the pocket to help hold items in securely.  The Zip Patch pocket has a zipper sewn inside a window to provide security.", sBodyText)

        ' insert header
        InsertHelpH3("Additional Design Ideas", sBodyText)
        ' Two rows form the Additional Design Ideas sub-section before the section's closing
        ' image.
        InsertHelpRow("Flat pocket patterns can also be used to make removable pocket liners from vinyl, Tyvek, or other waterproof fabrics.  Attach the liners to the pocket With snaps, snap tape, or hook and loop tape around the inside top edge of the pocket.", sBodyText)
        InsertHelpRow("Prior to attaching the pocket, attach bungee cord, elastic loops, or loops made from bias tape or grosgrain ribbon on the inside of the pocket to organize and secure tools that will be stored in the pockets.", sBodyText)

        sImageName = sImagePath & "articles\pocketanatomy\pockets4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flat Pockets")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Expandable Pockets", sBodyText)
        ' The Expandable Pockets section is two rows and one titled image, with no sub-headings.
        InsertHelpRow("Expandable pockets are useful for storing bulkier items such as eye glasses, keys, wallets, and larger cell phones.  The Accordion, Baseball, Box, Bellows, Gathered, Gusset, and Tucked are expandable pockets.", sBodyText)
        InsertHelpRow("The bellows pocket has a large center pleat and can accommodate eye glasses and be lined With a cleaning cloth.  The baseball pocket has pleats on Each side at the bottom of the pocket and the top gathers to a band.  The gathered pocket is gathered to a top band.  The tucked pocket has a large center tuck. The accordion pocket has accordion pleats for expansion.  The box pocket has lower corners stitched to form the box and creates a roomy pocket.  The gusset pocket has a gusset stitched around the entire perimeter of the pocket to allow for expansion.", sBodyText)

        sImageName = sImagePath & "articles\pocketanatomy\pockets2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Expandable Pockets")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Inside Pockets", sBodyText)
        ' The Inside Pockets section has the same shape: one long row and one titled image.
        InsertHelpRow("inside pockets have pocket bags that hang inside the garment.  The welt and zip pouch pockets are inside pockets. The welt pocket has a welt that covers the opening of the pocket.  Snaps, snap tape, buttons, and hook and loop tape can be used to secure contents.  The zip pouch has a zipper opening for security.  Pocket bags can be cut from fashion fabric, lining, water resistant fabrics, or heavy canvas or other more durable fabrics.", sBodyText)

        sImageName = sImagePath & "articles\pocketanatomy\pockets3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "inside Pockets")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Integrated Pockets", sBodyText)
        ' The first of two row-plus-image blocks under the Integrated Pockets heading; both images
        ' use the same title.
        InsertHelpRow("in addition to the flat and expandable pockets, there are several integrated pockets.  integrated pockets are those pockets that are part of the structure of the garment itself.  These pockets are available for pants and skirts and include the slash, inseam, control, trouser, scoop, jeans, and western pockets.  all the integrated pockets have pocket bags that hang on the inside of the garment.  Smaller flat pockets can be sewn to the pocket bag prior to construction of the bag, If desired.", sBodyText)
        InsertHelpRow("The slash pocket has a slash window opening with welt.  The sideseam pocket is sewn to an opening in the front and back sideseams of the garment above the hip line.  The pocket bag can be topstitched to the front of the garment if desired or left hanging loose.  The control pocket is also stitched to the sideseams of the garment above the hip line.  The pocket facing extends to the center front of the garment to provide tummy control.", sBodyText)

        sImageName = sImagePath & "articles\pocketanatomy\pockets5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "integrated Pockets")

        ' A divider inside one H2 section. It splits the integrated-pocket text into two blocks
        ' without starting a new heading.
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("The trouser, scoop, and western style pockets complete the front of the garment at the side/waist.  The front hip pocket for pants and skirts is a flat applied pocket but is drafted to the front hip and front waistline of the garment.", sBodyText)

        sImageName = sImagePath & "articles\pocketanatomy\pockets6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "integrated Pockets")

    End Sub

    ''' <summary>
    ''' Builds the sleeve article. It opens with an introduction and picture, then covers the three
    ''' sleeve types as one-item lists each followed by an image, then the set-in styles under three
    ''' H3 headings, then cap height. Every image in this Sub is requested with an empty third
    ''' argument.
    ''' </summary>
    Friend Sub AnatomySleevesArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Anatomy of the Sleeve", sBodyText)

        InsertHelpRow("Sleeves are both functional and design elements of a garment. as functional elements, sleeves must allow for freedom of movement and comfort and must enhance the overall purpose of the garment. as design elements, sleeves should compliment the bodice to which they are attached.  This article describes the anatomy of the sleeve, terminology and style options.", sBodyText)
        sImageName = sImagePath & "articles\sleeveanatomy\SleevePics.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Sleeve Types", sBodyText)
        ' The row names three types, and three one-item lists follow, one per type, separated by
        ' dividers.
        InsertHelpRow("There are three basic types of sleeves - set in, kimono, and raglan.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SET-IN SLEEVES</span>: are sewn to the bodice armholes. All set in type sleeves must be eased, gathered, darted, or tucked and sewn into the bodice armscye seam. They can be fitted or flared, cut to any length, and their hemlines finished in a variety of ways.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Sleeve1 to Sleeve8 are requested in order through the article. Each path is assigned
        ' immediately before its own PlaceArticleImageBelow call.
        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">KIMONO SLEEVES</span>: are cut all in one with the front and back bodice. The kimono sleeve is always cut with a deeper armscye than the set in sleeve. Wrinkles under the arm are inherent to this type of sleeve because of the extra fabric between the bodice and sleeve.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">RAGLAN SLEEVE</span>: have part of the sleeve attached to the bodice. A diagonal seam is formed from the neckline to the underarm. Underarm wrinkles are common in this type of sleeve, as well. Extra ease is added across the chest and the armhole is lowered to increase freedom of movement.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Sleeve Styles", sBodyText)

        ' This row names three categories. The three H3 sub-sections below (Classic, Casual,
        ' T-Shirt) match that count and all sit under the Sleeve Styles H2.
        InsertHelpRow("Set-in sleeves fall into three main categories - classic, casual, and t-shirt. The sleeve style is mainly determined by the height of the sleeve cap.", sBodyText)
        InsertHelpH3("Classic Sleeve", sBodyText)
        ' A row sits between the H3 and its list here, unlike the type blocks above, which have no
        ' row.
        InsertHelpRow("The classic sleeve is the sleeve found in most traditional tailored, fitted styles. It can be drafted with or without an elbow fitting dart. It should be sewn to an armscye where the shoulder point at the armscye ends at the shoulder tip, thus the armscye is not dropped off the shoulder. The classic sleeve is a trade off between style and mobility.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The classic sleeve is characterized by a high sleeve cap. The higher sleeve cap is much more formal and attractive when movement is not a priority.", sBodyText)
        ' The inch and centimetre figures are literal text; no unit conversion happens anywhere in
        ' this module, so a change to one figure must be mirrored in the other by hand.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Cap height for the classic sleeve should be about 5 in (12.5 cm) to 6 in (15 cm).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The armhole depth on the bodice can be raised slightly to provide a bit more freedom of movement without sacrificing aesthetics.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Additional cap ease is needed to go over ball the arm since the sleeve cap is high and bicep or underarm line is narrower.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Cap ease should be between 1 1/2 in (3.75 cm) to 2 in (5 cm).", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH3("Casual Sleeve", sBodyText)
        InsertHelpRow("The casual sleeve is a less tailored style. Diagonal wrinkles will form at the armscye as a result; however, greater freedom of movement is possible. The casual styles are a nice compromise between style and mobility and between formal classic styles with little freedom of movement and sloppy t-shirt styles.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The measurement items in this list follow the same rule: the paired inch and centimetre
        ' values are written separately and are not derived from each other.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The bodice armhole shoulder point is dropped off the shoulder 1/2 to 1 inch (1.25 to 2.5 cm).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder seam is lengthened 1/2 to 1 inch (1.25 to 2.5 cm) on the bodice and the shoulder point is raised slightly.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The cap height should be about 3 in (7.5 cm) to 4 in (10 cm) with about 1 in (2.5 cm) ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The armhole is therefore larger and the sleeve cap is also larger and so less ease is required in cap.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' Reached after a divider like the other H3 headings, with a row, a four-item list and one
        ' image.
        InsertHelpH3("T-Shirt Sleeve", sBodyText)
        InsertHelpRow("The t-shirt sleeve is a very casual style. The shoulder point on the bodice armscye is typically dropped off the shoulder more than 1 inch (2.5 cm) and the armhole is a very shallow curve. Diagonal wrinkles will form at the armscye as a result. Greater freedom of movement is possible with this style though.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Again a paired inch and centimetre range written as literal text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap height can be 0 in to 2 in (5 cm) with 0 in to .5 in (1.25 cm) ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder line and shoulder slope are lengthened extensively to drop the armscye off the shoulder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap is flat and can be sewn in before the underarm seam is sewn.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A gusset is created at the underarm for freedom of movement.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' The cap-height H2 ends the article with one long row, a six-item list and two images
        ' requested back to back.
        InsertHelpH2("Sleeve Cap Height", sBodyText)
        InsertHelpRow("The form and function of set in sleeves is dependent upon the shape and height of the sleeve cap and the style of armhole to which the sleeve is sewn. The sleeve cap is the curved top section of the sleeve from the front underarm to the back underarm. The sleeve cap height is that area of the sleeve from the biceps or underarm line to the top of the sleeve cap. The cap height will vary with each armhole and sleeve style. Changes in fullness of the cap seamline and cap height will result in dramatically different sleeve styles.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as the cap height is shortened, the sleeve will stand or jut away from the arm at the hemline if the armscye is not dropped off the shoulder tip.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as the cap height gets shorter, the underarm line must get longer in order to produce a sleeve cap line that can still be sewn into the bodice armscye with sufficient ease for comfort and movement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as the cap height is shortened, a gusset is formed at the underarm. This gusset is what provides the freedom of movement. It also creates folds at the underarm that are not desirable in more tailored clothing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the sleeve cap height is increased above the standard fitted sleeve, the cap will extend above the normal shoulder line.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Higher caps with more ease are more difficult to sew. They require ease stitching to mold the cap to the armhole without puckering. Fabric weight and stiffness will significantly influence the way a sleeve cap is eased into the armhole.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Jacket and coat sleeves are often redesigned to reduce ease but not restrict movement. The shoulder line is extended past the shoulder point and the shoulder slope is lengthened.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\sleeveanatomy\Sleeve8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Builds the sloper article. It covers a quoted opening, definition rows and lists, sloper
    ''' types, fit models, and sloper sets for woven and knit fabrics under H3 headings. It ends
    ''' with a Reference section whose source line matches the citation in the opening quote.
    ''' </summary>
    Friend Sub AnatomySlopersArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Anatomy of the Sloper", sBodyText)
        ' The whole quote is wrapped in the bold span inside the row text. The citation it ends
        ' with names the source listed in the Reference section at the end of this Sub, so the two
        ' literals should change together.
        InsertHelpRow("<span class=""txt-dkbluebold"">Well made sewing patterns are the foundation of fit and ... the foundation of fashion (Hudson, 1988)</span>.", sBodyText)

        InsertHelpRow("Properly fitting garments start with a well-made set of sewing patterns called slopers.", sBodyText)

        ' insert header
        InsertHelpH2("What is a sloper and why should you care?", sBodyText)

        ' Three rows of definition text follow the H2, each a separate paragraph call.
        InsertHelpRow("Slopers are a set of patterns from which most garment designs can be developed using flat pattern making techniques.  Slopers are also called basic blocks, fit garments, master patterns, foundation patterns, toiles, or muslins.", sBodyText)
        InsertHelpRow("Slopers are often tedious and time consuming to create and perfect but critical to the success of the designs which are derived from them.", sBodyText)
        ' A div with class textCaption is written into this row's text instead of a span. This row
        ' carries a block element rather than inline emphasis; the doubled quotes again yield
        ' single quote characters.
        InsertHelpRow("<div class=""textCaption"">It is unwise to skip this step in garment creation.</div>", sBodyText)
        ' The row ends with an ellipsis, and the five-item list below completes its sentence, so
        ' the row and list must stay adjacent.
        InsertHelpRow("Simply defined, slopers are a set of sewing patterns with...", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "no style or design interest", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "structural details such as darts and seams placed in traditional locations", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "minimal ease", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "no seam allowances", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "sewn in light colored inexpensive fabric", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\sloperanatomy\slopers1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)
        ' Same pattern: the ellipsis row is completed by the four-item list directly after it.
        InsertHelpRow("Well-made and properly tested slopers...", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "provide consistent fit, continuity of proportion, appropriate ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "provide the base patterns for standard or custom sizes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "improve marketability, speed product development, and reduce returns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "increase client satisfaction With custom-made garments.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' insert header
        InsertHelpH2("Types of Slopers", sBodyText)
        InsertHelpRow("For apparel manufacturing, a set of slopers should be created, tested, and maintained for all relevant body types such as misses, juniors, plus sizes, infants, toddlers, adolescents, tall, petites, mens, etc. A separate set of slopers will be required for style types such as tops, shirts, dresses, pants, skirts, bras, and swimwear for both woven and knits fabrics.  Slopers for stretch knits must be different than those slopers for woven fabrics. Patterns for stretch knits are usually smaller around the body than patterns for woven fabrics. Darts are incorporated in patterns for stretch knits differently than for woven fabrics and some ease is often omitted.", sBodyText)

        ' Two titled images, one for woven fabrics and one for knit fabrics, requested back to
        ' back.
        sImageName = sImagePath & "articles\sloperanatomy\sloperswovens.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Woven Fabrics")

        sImageName = sImagePath & "articles\sloperanatomy\slopersknits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Knit Fabrics")

        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Fit Models", sBodyText)
        ' Two rows on fit models, then an untitled image and a divider. Two more rows after the
        ' divider continue the same H2 section.
        InsertHelpRow("Slopers are drafted from body measurements taken from either a live fit model or dress form.  The fit of the slopers must be verified and perfected on the fit model or dress form before creating styled patterns from the slopers.  Live fit models will provide a more accurate indication of fit since they are soft, compressible, and move and bend.", sBodyText)
        InsertHelpRow("Dress forms are NOT as effective since they are hard and do not move or bend.  Not all styles can be developed and fit accurately on a dress form as a result.  For example, corsets that are meant to shape and flatten the body cannot be fit and perfected effectively on a hard dress form.", sBodyText)

        sImageName = sImagePath & "articles\sloperanatomy\slopersfitmodels.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        ' These rows continue the Fit Models section after the divider, and the Sloper Sets H2
        ' follows them without another divider.
        InsertHelpRow("For garments that will be produced in standard sizes, a fit model that best represents the measurements and body shape closest to the sample size typically in the middle of the size range is required so that the finished garment fits as many people in the target market as possible.", sBodyText)
        InsertHelpRow("For custom dress making or tailoring, slopers should be drafted to client body measurements and fit on the actual client's body.", sBodyText)

        ' insert header
        InsertHelpH2("Sloper Sets", sBodyText)

        ' insert header
        InsertHelpH3("Sloper Sets for Woven Fabrics", sBodyText)

        ' The "Sloper Sets" H2 is followed immediately by an H3, so this section has no text of
        ' its own before its first sub-heading.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dress with waistline seam - half a bodice front and half a bodice back with jewel neckline, half a skirt front and half a skirt back, and a full long set in sleeve.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Sheath (dress with no waistline seam) - half front torso and half back torso with jewel neckline, and a full long set in sleeve", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Pants - half pant front and half pant back; full waistband for woven fabrics", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt - half skirt front and half skirt back; full waistband for woven fabrics", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Bra or Corset", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two untitled images for the woven set, then a divider before the knit-fabric H3.
        sImageName = sImagePath & "articles\sloperanatomy\sloperswovens1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\sloperanatomy\sloperswovens2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Sloper Sets for Knit Fabrics", sBodyText)
        ' The knit-fabric list mirrors the woven one: five items, then two untitled images and a
        ' divider.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Leotard - one half leotard front and one half leotard back, and a full long set in sleeve", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodysuit (jumpsuit with no waistline seam) - half front jumpsuit and half back jumpsuit with jewel neckline, and a full long set in sleeve", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dartless Knit Top - one half top front and one half top back, and a full long set in sleeve", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dartless Knit Pants - half pant front and half pant back", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Dartless Knit Skirt - half skirt front and half skirt back", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\sloperanatomy\slopersknits1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        sImageName = sImagePath & "articles\sloperanatomy\slopersknits2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        InsertHelpImageDivider(sBodyText)

        ' reference
        InsertHelpH2("Reference", sBodyText)
        ' The reference line is plain text with no markup and is the last call of the Sub.
        InsertHelpRow("Guide to Apparel Manufacturing, Hudson, Peyton B.  Media Apparel, inc. 1988", sBodyText)

    End Sub

    ''' <summary>
    ''' Emits only an H1 call, whose text argument is an empty string, followed by a divider. No
    ''' rows, lists or images are added, and sImageName is not used.
    ''' </summary>
    Friend Sub PowerTeeArticle(ByRef sBodyText As String)
        InsertHelpH1("", sBodyText)
        ' line divider
        InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Builds a shorter darts article. An eight-item summary list comes first, then four H2
    ''' sections showing the same garment with no darts, with a side bust dart, with one waist dart
    ''' added, and with two waist darts. Each section has one titled image, with dividers between
    ''' sections and none after the last.
    ''' </summary>
    Friend Sub UnderstandingDartsArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Understanding Darts", sBodyText)

        ' The summary list follows the H1 with no lead-in row. Several items repeat wording used
        ' in AnatomyDartsArticle, but they are separate literals, so editing one article does not
        ' change the other.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts are triangular folds of fabric used to shape a 2-D piece of fabric to a 3-D body where it bulges.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts must be placed somewhere in order to shape the flat fabric to the three dimensional body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you have body bulges, you NEED darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Typical body bulges are the bustline, hipline, shoulder blades, abdomen, buttocks, and elbows.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts are both functional and decorative.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The placement and number of darts can be used to create many different styles.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Body deformities such as dowager hump may also produce bulges.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The back neckline, center, armscye, and shoulder darts can be used to accommodate dowager hump, scoliosis, and other back body shape characteristics.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' insert header
        InsertHelpH2("No Darts", sBodyText)
        ' The two rows describe a red overlay that appears in the image placed next, so the rows
        ' and the image form one unit and should move together.
        InsertHelpRow("The side bust dart has been rotated into the armhole increasing the size of the front armhole.  The front armhole of the red overlay is much smaller.  This will make for a very uncomfortable fit and an inability to raise the arms easily.", sBodyText)
        InsertHelpRow("Notice the pulling in the armhole area of the garment. A pattern maker cannot just take the dart out.  It has to go somewhere.  With the arms down, the fabric wants to make a dart pointing to the bust. There is little room for movement.  Without darts, the garment is not a pleasing fit.", sBodyText)
        ' Images for this Sub come from articles\styleguide\darts, not from the
        ' articles\dartanatomy folder used by AnatomyDartsArticle.
        sImageName = sImagePath & "articles\styleguide\darts\dartsnone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "No Darts")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Side Bust Dart Only", sBodyText)
        ' One row per section from here on, each followed by its titled image.
        InsertHelpRow("By adding a side dart to the garment, the proportions change completely. Notice the neckline, shoulders, and armhole match the red overlay.  Shaping is added for the bust.  The armhole becomes a normal shape and is no longer elongated.  The garment offers a more custom fit without pulling.", sBodyText)

        sImageName = sImagePath & "articles\styleguide\darts\dartssidebust.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side Bust Darts Only")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Side Bust Dart and One Waist Dart", sBodyText)
        ' The row describes one of two drafted waist darts being sewn; the image title that
        ' follows names the same state.
        InsertHelpRow("in this example, two waist darts were drafted on the garment patterns but only one waist dart was sewn.  This choice provides some waistline shaping but does not completely conform the garment to the body.  The body shape begins to show with one waistline dart.", sBodyText)

        sImageName = sImagePath & "articles\styleguide\darts\dartswaistone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side Bust and One Waist Dart")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Side Bust Dart and Two Waist Darts", sBodyText)
        ' The last section has no divider after its image, which ends the Sub.
        InsertHelpRow("Bustline and additional waistline shaping has been added.  With all the darts sewn, the curves of the female figure are more visible.   Although shapely, the garment is still comfortable and allows movement because the pattern is drafted to the body measurements.", sBodyText)
        sImageName = sImagePath & "articles\styleguide\darts\dartswaisttwo.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side Bust and Two Waist Darts")

    End Sub

    ''' <summary>
    ''' Builds the ease article. It covers general facts, the two types of ease, the ease settings,
    ''' sideseam placement, ways to add ease grouped by body area under four H3 headings, and four
    ''' levels of fit from none to very loose. The files FitClose.png and FitLoose.png are each
    ''' requested twice: once untitled under Types of Ease and once titled under Levels of Ease.
    ''' </summary>
    Friend Sub UnderstandingEaseArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Understanding Ease", sBodyText)

        ' insert header
        InsertHelpH2("A few little known facts about ease...", sBodyText)

        ' A seven-item list placed directly after an H2 that itself follows the H1, with no row in
        ' between.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease is highly subjective. It is first and foremost, a personal preference selection.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The choice of ease should be determined by the function of the garment, the type of fabric, and the desired style characteristics.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "We cannot tell you how much ease you prefer in your garments. We can only provide guidelines.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garments such as coats and jackets that are worn over other garments require more ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garments made out of stretch fabrics require significantly less or no ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are uncertain as to how much ease to select, measure garments in your closet across the bust, waist and hip areas. Subtract your body measurements from the garment measurements. The difference is ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as you increase the amount of ease in a garment, you need fewer darts and less body shaping.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' insert header
        InsertHelpH2("Types of Ease", sBodyText)
        ' Two H3 sub-sections (Fit Ease, Design Ease) sit under the Types of Ease H2. Each is a
        ' list followed by an untitled image.
        InsertHelpH3("Fit Ease", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The inch and centimetre figures in these items are literal text. The Levels of Ease
        ' section repeats similar figures in separate literals that are not linked to these.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Fit ease is between 0 to 3 in (7 cm) and provides wiggle room in the garment. It is the ease that allows the wearer to move.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A style made with 0 ease will basically look the same as a style made with 3 inches (7 cm) of ease. The shoulder line will be the same length. The only difference will be the snugness of the garment against the body.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The same path is built again near the end of this Sub with the title "Very Close Fit",
        ' so replacing this file changes both places in the article.
        sImageName = sImagePath & "articles\styleguide\ease\FitClose.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH3("Design Ease", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Design ease is more than 3 inches (7 cm) of ease in the chest, waist, and hip areas of the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Design ease changes the style of the garment. It is very different from just adding wiggle room as in fit ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "After 3 inches (7 cm) of ease is added, the shoulder line will get longer and raise at the tip slightly. The armhole becomes larger and the sleeve seam drops off the shoulder.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' FitLoose.png is also requested again at the end of this Sub, titled "Very Loose Fit".
        sImageName = sImagePath & "articles\styleguide\ease\FitLoose.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Chest, Waist, Hip, and Crotch Ease", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' These items name program settings in prose. Nothing in this Sub reads or applies those
        ' settings, so if a setting is renamed elsewhere, this text must be updated by hand.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The program explicitly adds ease to the chest, waist, and hips using the Chest Ease, Waist Ease, and Hip Ease settings and to the pant crotch via the Crotch Ease setting.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease is applied to the corresponding body measurements.", sBodyText)
        ' Points readers to another help section by its title words inside the string. Renaming
        ' that section means changing this literal too.
        AppendBulletItemHTMLArrow(GetArrowColor(), "See <span class=""txt-dkbluebold"">TAKING MEASUREMENTS</span> in the <span class=""txt-dkbluebold"">HELP GUIDE</span> to see where these measurements plus ease are applied to the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The amount of ease selected for the chest, waist, and hips is added to the entire body circumference.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The crotch ease is added to the crotch length measurement to increase the depth of the crotch between the waistline and the crotch line.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\ease3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Sideseam Placement", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' A nine-item list describing how sideseams are placed. The behaviour it describes is not
        ' computed in this Sub, which only adds the text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The initial location of the sideseam above the waist is determined by the chest circumference plus chest ease and the retail bra cup size (except for the Children's and Men's Libraries).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The program determines the size of the dart needed to accommodate the breasts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "as the retail bra cup size increases, the width across the front of the garment increases and the width of the garment across the back decreases to provide more room for breast volume.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For blouses, dresses, jackets, and sheaths, the initial location of the sideseam at the waist is determined by the waist and hip circumferences plus waist and hip ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline darts become wider or narrower as the waist circumference and ease settings change.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For pants and skirts, the sideseam at the waist is determined by the difference between the hip circumference and the waist circumference and the corresponding size of the waist darts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The sideseam below the waist for all garment types is initially determined by dividing the hip circumference plus ease by four.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The side/arm point, side/waist point, and side/hip point settings for blouses, jackets, and sheaths and the sideseam movement setting for pants and skirts can be used to change the location of the sideseams and the width across the front and back patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "These settings DO NOT change the amount of ease in a garment only the distribution between the front and back garment patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\ease4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Adding Ease", sBodyText)

        ' One long row introduces the Adding Ease section before its four H3 sub-sections: Upper
        ' Body, Darts, Sleeves and Biceps, and Lower Body.
        InsertHelpRow("Technically, any setting that increases or decreases the size of any area of garment is changing the ease in that area.  Following is a brief explanation of some of the Cameo settings and how they can be manipulated to change the ease in their respective garment areas.  Other design and fit settings can be used to add or subtract ease.  Use the on-screen Sloper Overlay as you guide to how the patterns are changing from the way your fitting garments were drafted.  Take a few minutes to look at each setting and watch how it changes the drafted patterns compared to the on-screen sloper overlay.", sBodyText)

        InsertHelpH3("Upper Body", sBodyText)
        ' Each of the four sub-sections is one list followed by one untitled image, with a divider
        ' between sub-sections.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Raising the shoulder line by increasing the shoulder pad setting or extending the shoulder line by increasing the shoulder point setting adds fabric through the shoulder area.  Decreasing the shoulder length using the shoulder point setting reduces the ease in that area.  This can be useful for improving the appearance of high cap sleeves and sleeves with full gathered caps such as the puff.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Adding blousing to a dress or jumpsuit will add vertical ease to the garment above the waistline to allow for greater freedom of movement.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Styles such as the caftan, dolman, and kimono styles add ease to create the actual garment shape.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\ease5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Darts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Darts sub-section under Adding Ease is a separate list from the dart articles above;
        ' its wording is independent of theirs.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease can be added by drafting with additional darts such as two waist darts but only sewing one waist dart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Changes in the dart override setting influence the amount of fabric or ease drafted in the front bodice.  as ease is added, the size of the bust dart should be reduced make the bust area less form fitted and reduce dart pointiness.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The armscye unsewn back dart choice increases the back armhole and the back sleeve cap and adds ease in the upper back area.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Changing the lengths of the upper and lower waist darts will affect the ease in the garment.  as the dart length gets longer, more fabric is removed and the garment will become more snug across the area controlled by the dart.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\ease6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Sleeves and Biceps", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Sleeves and Biceps list is followed by EaseSleeves.png, whose mixed-case name is
        ' kept exactly as written in the path.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Ease can be added across the bicep area by reducing the sleep cap height and/or increasing the sleeve hem circumference.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The elbow circumference setting can be used to increase the width across the sleeve in the elbow and bicep areas for flared and fitted sleeves.  It does not affect all sleeves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap ease setting adds or removes ease from the sleeve cap increasing or decreasing the length of the sleeve cap as compared to the front and back armholes.  Decreasing the sleeve cap ease can reduce the amount of fabric in the cap area over the upper arm causing the sleeve to become too tight and making it difficult to raise your arm.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "increasing the underarm length of the sleeve when a cuff is chosen will add blousing and ease to the sleeve.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\EaseSleeves.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Lower Body", sBodyText)
        ' The Lower Body list is the last of the four, followed by its image and the divider
        ' before the Levels of Ease H2.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The flared hemline sweep will add ease across the high hip and hip area.  The flare setting will control how much ease is added to the garment.  The flare depth setting will change the point at which the sideseams flare and consequently how loose or snug the garment is through the hip area.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The hip shape setting can be used to add or remove ease across the hip, crotch, and upper thigh area in pants.  as the hip shape setting is increased, the pants become wider across the hip area allowing for a more boxy lower torso.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Raising the pants knee line using the knee depth setting will snug the pants in the thigh and upper leg area for the slim cut, flared, and boot cut pant leg styles.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "increasing the knee width setting will add ease across the leg of the pants for the slim cut, flared, and boot cut leg styles.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "increasing the pant crotch extensions will add ease at the crotch depth below the buttocks and abdomen and in the upper thigh area.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\ease8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Levels of Ease", sBodyText)
        ' Introduces four H3 sub-sections (No Ease, Very Close Fit, Semi-Fitted, Very Loose Fit).
        ' Each has a list and a titled image, with dividers between them and none after the last.
        InsertHelpRow("The following illustrations demonstrate the effects of ease on fit and appearance of the garments.  The red overlay has been drafted to the body measurements but with zero chest, waist, and hip ease in each illustration.  as ease is added, you will see how the garment patterns differ from the pink overlay.", sBodyText)

        InsertHelpH3("No Ease", sBodyText)

        ' The No Ease list is followed by FitNoEase.png, the only level image that is not also
        ' used earlier in the article.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The red overlay has zero ease and the garments are also drafted with zero ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The red overlay matches the garment draft.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Notice how the darts, neck, and shoulder lines replicate the fit garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "This garment is tight against the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Because the pattern pieces were custom drafted to the figure, the garment can be worn this way.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Depending upon the fabric, there will be little to no room for movement though.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\FitNoEase.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "No Ease")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Very Close Fit", sBodyText)
        ' This eight-item list is followed by FitClose.png, the same file placed untitled under
        ' Fit Ease.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The red overlay is drafted with no ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment patterns have 2.5 inches (5 cm) of ease.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As a result, the garment patterns draft outside the red overlay at the bustline and hipline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline and shoulders still match.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment waist darts get narrower and the waistline becomes looser.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Movement room has been added to the garments.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment still hugs the body, but is much more comfortable.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "All the darts are sewn to snug the garment up to the waist.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\FitClose.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Very Close Fit")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Semi-Fitted", sBodyText)
        ' A four-item list, then FitSemiFitted.png titled "Semi-Fitted".
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "With 5 inches (10 cm) of ease, the style is now beginning to change.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder line is dropping slightly off the shoulders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment is getting more boxy.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Only one dart is sewn at the waist in the front.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\FitSemiFitted.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Semi-Fitted")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Very Loose Fit", sBodyText)
        ' The final list compares this level with No Ease. The image that follows is FitLoose.png,
        ' also used under Design Ease.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Compare this garment with the No Ease garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pattern choices are the same.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The only difference is the amount of ease that was added to the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can see that 7 inches (18 cm) of design ease changes the style completely.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulders are dropped.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The garment hangs away from the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Darts are not needed nor desired as they would get lost in the excess of fabric.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\ease\FitLoose.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Very Loose Fit")

    End Sub

    ''' <summary>
    ''' Builds the pants article. The crotch cuts are four rows with bold spans and one image, the
    ''' leg styles sit under four H3 headings, and pant lengths are a five-item list. It ends with a
    ''' hip-versus-hem comparison whose text refers to numbered diagrams in the final image.
    ''' </summary>
    Friend Sub UnderstandingPantsArticle(ByRef sBodyText As String)

        ' insert header
        InsertHelpH1("Understanding Pants", sBodyText)

        ' A single long introduction row before the first H2, with no image of its own.
        InsertHelpRow("Pant styles are defined by the body cut and shape of the pant leg.  Cameo provides four body cut options – slacks, trousers, jeans, and culottes.  Cameo provides five leg styles – tapered, slim cut, straight, flared, and boot cut.  The amount of ease added to the waist and hip circumference is influenced by the style choices.  For low-riding pants such as the hip huggers, you need less ease to keep them from slipping down.  The waist drop settings can be used to accommodate a tilted waistline as well as change the style line of the pant.", sBodyText)

        ' insert header
        InsertHelpH2("Pants Crotch Cut", sBodyText)

        ' The four crotch cuts are rows with an inline bold span, not list items, so they are not
        ' wrapped in a list group. One untitled image follows all four.
        InsertHelpRow("The <span class=""txt-dkbluebold"">SLACK CUT</span> should cup under the buttocks and abdomen slightly. The slack cut falls in between the jean cut and the trouser cut in length of the front and back crotch.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">TROUSER CUT</span> is looser than the slack cut. The back crotch extension is longer to provide more room in the seat and buttocks area. The trousers hang straight down from the abdomen and buttocks.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">JEANS CUT</span> is the closest fitting of the pant cuts. The crotch extension and front and back crotch lengths are considerably shorter than the slack cut and the jeans should hug the abdomen and buttocks.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">CULOTTE</span> has the longest crotch extensions and hangs away from the abdomen and buttocks. Culottes are a loose fitting flared style.", sBodyText)
        sImageName = sImagePath & "articles\styleguide\pants\pantscrotchcut.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")


        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Pant Leg Style", sBodyText)
        ' Four H3 leg-style sub-sections follow, each a three- or four-item list plus one untitled
        ' image, separated by dividers.
        InsertHelpH3("Slim Cut", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">SLIM CUT</span> pant leg style drafts a shaped sideseam and inseam down to the knee depth line and then straight down to the hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pants hem circumference setting in conjunction with the knee width setting controls the slimness of the cut.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The knee depth setting raises or lowers the knee line and can tighten or loosen the upper thigh area, as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\pants\pantsslimcut.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Tapered", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Same shape as the Slim Cut block: a list with the style name in the bold span as its
        ' first item, then the image.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">TAPERED</span> pant leg style drafts a sideseam and inseam slanted from the hip depth down to the hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The pants hem circumference setting controls the width at the hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Increasing the pant hem circumference adds fabric throughout the pant leg.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\pants\pantstaperedcut.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Straight", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Straight block follows the same list-then-image pattern.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">STRAIGHT</span> pant leg style has an inseam and sideseam drafted straight down from the hip depth to the hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The hip circumference controls the pant leg width at the hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The knee depth and knee width settings have no affect on this pant leg style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\pants\pantsstraightcut.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Boot Cut", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Boot Cut block's inch and centimetre flare figures are literal text written
        ' separately.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">BOOT CUT</span> pant leg style has a slightly flared inseam and sideseam.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The inseam and sideseam are flared out 1 inch (2.5 cm).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The boot cut leg style has a straight hemline.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The knee depth setting raises or lowers the knee line and can tighten or loosen the upper thigh area, as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\styleguide\pants\pantsbootcut.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        ' insert header
        InsertHelpH2("Pant Lengths", sBodyText)

        ' Pant lengths use list items with a bold lead term, as in the collar and sleeve articles.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">FLOOR LENGTH</span> is typically 1/2 to 2 inches off the floor when wearing shoes. The hem circumference needs to be full enough to cover most of the shoe.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ANKLE LENGTH</span> is just below the ankle bone. The hem circumference is usually slightly larger than the ankle circumference. Be sure the hem circumference is large enough to go over the foot. The sideseam may have a slit or zipper if needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">CAPRI (OR CROP) LENGTH</span> varies from above the ankle to below the knee. Length and hem circumference is designer preference. The length needs to say cropped and not high water. You do not want a cropped pant to look like a floor length pant that is too short.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">KNEE LENGTH</span> is just to the bottom of the knee.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SHORTS</span> are any length above the knee. Length and hem circumference is designer preference.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Images for the last two sections come from articles\fitguide, not from the
        ' articles\styleguide\pants folder used earlier in this Sub.
        sImageName = sImagePath & "articles\fitguide\pantsdesign1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' line divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Hip Circumference vs Hem Circumference", sBodyText)

        ' One row introduces the comparison, followed by a three-item list and the image it
        ' describes.
        InsertHelpRow("Generally the larger the hip circumference the wider the hem circumference for the same look. There are no specific rules on how much you should increase the hem circumference with an increased hip circumference.  Aim for what is most flattering for your figure.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' These items refer to diagrams numbered 1, 2 and 3 in pantsdesign2.png, which is placed
        ' after the list. The numbering lives in the image, so the text and the image must change
        ' together.
        AppendBulletItemHTMLArrow(GetArrowColor(), "in the diagrams, below 1 and 2 have the same hem circumference, but 2 is wider in the hip.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "2 and 3 have the same hip circumference, but 3 has a wider hem.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can see that 3 gives a slimmer more flattering line for the wider hip.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The last image of the Sub; no divider follows it.
        sImageName = sImagePath & "articles\fitguide\pantsdesign2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")


    End Sub

End Module
