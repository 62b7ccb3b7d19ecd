''' <summary>
''' Builds the body text of a set of fit-guide help articles, one Friend Sub per body area, each
''' taking the caller's string ByRef and handing it to a fixed sequence of heading, paragraph, note,
''' bullet-list, image and divider helpers. The module fields hold the state these Subs share: the
''' image folder computed once from gsSystemPath, the column span given to every list row, and
''' sImageName, which is overwritten just before every image placement. Most sections run in the
''' same order: a second-level heading, a "Fitting Problem:" heading with a list and picture, a
''' divider, then a "Fitting Solution:" heading with a list and one or more pictures. Every bullet
''' list is opened with CreateBulletListRowHTML and closed with EndBulletListRowHTML, with items
''' added only between the two.
''' </summary>
Friend Module modArticlesFG

    ''' <summary>
    ''' Evaluated once, when the module's shared fields are initialized, so a later change to
    ''' gsSystemPath is not picked up here. The separator before Help is supplied in this
    ''' expression, so gsSystemPath is expected to have no trailing backslash. Example: with
    ''' gsSystemPath set to "D:\Prog" this holds "D:\Prog\Help\Images\", and the relative names used
    ''' below, which begin without a separator, join onto it directly.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' One scratch holder shared by every Sub in the module. Each image block assigns it and passes
    ''' it straight to PlaceArticleImageBelow, and nothing else reads it, so outside that pair its
    ''' value is just the path of the last image placed by whichever article ran last.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Kept as text rather than a number because it is handed as is to every
    ''' CreateBulletListRowHTML call; all lists in all articles share this one span, so changing it
    ''' here changes every list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Builds the abdomen article in two halves, prominent and then flat abdomen, each split into a
    ''' problem part and a solution part. sBodyText is only passed on to the helpers, never assigned
    ''' here, so whatever they write into it is what the caller gets back, and the order of the
    ''' calls below is the order of the article's pieces.
    ''' </summary>
    Friend Sub FGAbdomenArticle(ByRef sBodyText As String)

        ' Every article in the module except the bras one opens with a first-level title like
        ' this; the body-area topics under it use second-level headings.
        Call InsertHelpH1("Fit Guide - Abdomen", sBodyText)

        ' The "Prominent Abdomen" heading starts the first topic; the "Flat Abdomen" topic further
        ' down is laid out the same way so the two can be compared step by step.
        Call InsertHelpH2("Prominent Abdomen", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' The list row is opened before any item is added; the items below rely on that row
        ' existing, and the matching close comes only after the last item.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called anew for every item rather than once per list, so each bullet
        ' gets whatever it returns at the moment that item is added.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The garment is too tight across the abdomen and there is not enough fabric to go over this area creating horizontal folds just below the waistband.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form outward to the sideseams.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "In skirts, the center front may cup up under the abdomen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "In pants, the crotch binds tight up against the body.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), " Front pleats will tend to pull open and not lie straight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sideseams slant forward near the waistline. Elastic waist pants may pull downward at the center front.", sBodyText)
        ' Closing the row here, before the picture, keeps the image outside the list. Each open
        ' must be matched by exactly one close before the next list is opened, which every list in
        ' this module follows.
        Call EndBulletListRowHTML(sBodyText)

        ' Joined onto the shared folder, this becomes, for the example folder above,
        ' "D:\Prog\Help\Images\articles\fitguide\prominentabdomen.png". The relative part must not
        ' start with a backslash or the separator would appear twice.
        sImageName = sImagePath & "articles\fitguide\prominentabdomen.png"
        ' The third argument is passed as an empty string in every image call in this module.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' The divider separates the problem picture from the solution heading; the same call is
        ' also used to close one topic before the next second-level heading begins.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Six solution bullets follow, each naming a setting or measurement in the program; the
        ' text is shown as written and nothing in this module acts on it.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the abdomen area is larger than the hip area, use the Abdomen Circumference as the Hip Circumference measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lengthen or shorten the Front Darts to release the fabric above the largest body bulge.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Sideseam Movement setting to add more fabric across the front. Use this setting carefully as it may cause the back to be too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Hip Depth measurement to increase the width across the front panel.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Raise the Center Front at Waist by choosing a negative number for the CF/Drop setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Slim Cut leg style and Knee Width setting to reduce the amount of fabric in the thigh area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Three pictures go out in the order of these calls, so abdomen2 appears before abdomen1a
        ' and abdomen1b; the numbers in the file names play no part in the order.
        sImageName = sImagePath & "articles\fitguide\abdomen2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\abdomen1a.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\abdomen1b.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the prominent-abdomen topic so the flat-abdomen heading starts after a visual
        ' break.
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Flat Abdomen", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets this time, against six for the prominent abdomen; a list may hold
        ' any number of items between its open and close.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "There is too much fabric over the abdomen area causing vertical wrinkles to form below the darts closest to the center front of the garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The darts closest to the center front are creating too much shaping in that area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The hip line at the center front may droop.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\flatabdomen.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Same problem-then-divider-then-solution sequence as the first topic.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Five solution bullets, closed before the two final pictures are placed.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Choose one front waist dart for both skirts and pants.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Dart Position setting to move the darts closer to the sideseam.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Sideseam Movement setting to move the sideseam forward giving more fabric across the back. Use this setting carefully as it may cause the front to be too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "You may need to drop the center front at waist using the CF/Drop setting to eliminate excess fabric in the front tummy area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Shorten or lengthen the Front Darts such that the release fabric just above the largest body bulge.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' The article ends on these two pictures with no closing divider; none of the articles in
        ' this module ends with a divider.
        sImageName = sImagePath & "articles\fitguide\abdomen3a.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\abdomen3b.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the armscye, sleeve and bicep article from four topics in turn: armscye too small,
    ''' armscye too large, sleeve tight across the bicep, and sleeve cap too short. Two of its
    ''' pictures, the shoulder-height ones, are shared with other articles in this module, so a
    ''' change to those files shows up in several places.
    ''' </summary>
    Friend Sub FGArmscyesArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Armscyes, Sleeves, and Biceps", sBodyText)

        ' First of four topics, each following the problem, divider, solution pattern.
        Call InsertHelpH2("Armscye Too Small", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets, then the picture that illustrates them.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tight diagonal wrinkles form from the bust point to the upper armscye area in the front and/or from mid center back to the upper armscye in the back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap rises and appears to be too short to fit over the ball the upper arm.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The arm cannot easily be raised.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\armscyetoosmall.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Only two solution bullets here; the two pictures after the list line up with them, the
        ' shoulder-height one first and the seam-trimming one second.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Shoulder Height setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Make sure sleeve seam is trimmed and clipped.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' The same shoulderheightpos.png is placed again in the shoulders article under "Square
        ' Shoulders", so renaming or moving this file needs both calls changed.
        sImageName = sImagePath & "articles\fitguide\shoulderheightpos.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Second picture for this solution, placed directly after the first with no divider
        ' between them.
        sImageName = sImagePath & "articles\fitguide\sleevetrimunderarm.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Closes the "too small" topic before its opposite case begins.
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Armscye Too Large", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets describing the loose case, mirroring the tight case above.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Loose diagonal folds form from the mid point of the armscye up to the neckline in the front and/or from the mid point of the armscye to the back neckline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), " The sleeve cap falls off the shoulder and the armscye is too large.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder seam slants up from the neck point instead of down.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\armscyetoolarge.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' A single-item list still needs its own open and close around it.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Shoulder Height setting.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' shoulderheightneg.png is also placed in the bust article and in the shoulders article
        ' under "Sloping Shoulders"; all three calls point at one file.
        sImageName = sImagePath & "articles\fitguide\shoulderheightneg.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Third topic, which adds a warning item and a note that the other armscye topics do not
        ' have.
        Call InsertHelpH2("Sleeve Too Tight Across Bicep", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tight horizontal wrinkles form across the sleeve.", sBodyText)
        ' The item text carries inline span markup; each doubled quote is the Visual Basic escape
        ' for one quote character, so the string holds class="txt-dkbluebold" and is handed on as
        ' part of the bullet text.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">WARNING</span>: It is possible when increasing the cap height setting to make the bicep width smaller than the bicep measurement.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\biceptootight.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' The note is placed between the solution heading and its list, so it reads before the
        ' bullets rather than after them.
        Call InsertHelpNoteHTML("Solutions will vary depending upon the sleeve chosen.", sBodyText)

        ' Four solution bullets, closed before the two bicep pictures.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Bicep Circumference measurement and/or increase the Armhole Depth setting to increase the overall size of the sleeve.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Sleeve Cap Height to increase the width across the sleeve in the bicep area.  Decreasing the sleeve cap height forms a gusset under the arm.  Wrinkles will increase with this method but the sleeve will become more comfortable to wear.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Sleeve Hem Circumference setting to increase the sleeve below the underarm point and along the length of the sleeve.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Straight Underarm Seam sleeve option.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' bicep1 then bicep2, in call order, with no divider between them.
        sImageName = sImagePath & "articles\fitguide\bicep1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\bicep2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the bicep topic before the last topic of the article.
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Sleeve Cap Appears Too Short", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' A one-item problem list, closed before the illustrating picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The arm cannot be raised comfortably when wearing the fitted set-in sleeve.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\sleevecaptooshort.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets contrast a formal and a casual sleeve; the single picture that
        ' follows covers both.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Sufficient fabric is needed to go over the ball the upper arm.  If the upper arms are large or fleshy, more fabric is needed.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Sleeve Cap Height and the Sleeve Cap Ease to give more room in the upper arm area for a formal sleeve.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Sleeve Cap Height to increase freedom of movement for a casual sleeve.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' The last picture ends the article; no divider follows it.
        sImageName = sImagePath & "articles\fitguide\sleevecapheights.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' The bras article has a different shape from the others: a second-level title instead of a
    ''' first-level one, a single list of nineteen items, and no problem or solution headings,
    ''' pictures or dividers.
    ''' </summary>
    Friend Sub FGBrasArticle(ByRef sBodyText As String)

        ' Only article here whose title uses the second-level heading helper; everything that
        ' follows sits under it directly.
        Call InsertHelpH2("Fit Guide - Bras", sBodyText)

        ' The one list of this article, opened with the same shared column span as every other
        ' list.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each of the nineteen items gets its own GetArrowColor call, like every bullet in the
        ' module.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The breasts should be held in a somewhat upright and forward position such that the arms when held at the side do brush the breast flesh.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The breasts should not be squished inside the bra cups and there should be a slight separation between the breasts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The cup volume should be sufficient to hold the breast flesh. It should not spill out over the top or sides of the bra cup.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Adequate cup volume and a bra band that fits snugly around the rib cage are necessary before the fit of the underwire can be determined.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Once the underwire is inserted, it should lie flat against the chest and around the breasts under the rib cage.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The neckline of the bra should fit snugly so as to keep the wire in place between the breasts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The bra back should fit snugly with no gaping or sagging at the top of the bra back. It needs to be substantial enough to pull the wires apart just slightly and behind the breast tissue at the sideseam.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The underwire at the armpit should pull the breasts forward toward the front of the body and should not poke into the armpit or the underside of the arm.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Wider straps provide greater support and reduce digging into the shoulders.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Larger breasts need the full cup style with the straps attached closer to the center front of the bra. This will provide greater support and uplift to the breasts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Larger breasts need a larger, more substantial bra back. Firmer fabrics should be used.", sBodyText)
        ' Measurements inside the text are plain characters in the string; the code does no unit
        ' conversion.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Wider elastic along the lower band will also provide greater support. The miminum recommended width is 3/8 inch (1 cm). Elastic that is 1/2 to 5/8 inch (1.25 to 1.5 cm) wide is better for larger bustlines.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps sewn closer to the sideseams of the bra are better for push up type bras. They force the breast tissue up and closer to the front producing cleavage.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If one breast is larger than the other, create the bra cups for the larger side. The smaller side can be padded as much as needed to provide the illusion of even distribution.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Choice of fabrics will dramatically change the fit of the bra.  The greater the stretch of the fabric, the greater the increase in cup volume.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The greatest fabric stretch should run vertically (up and down) on the pattern piece for the lower bra cup. The greatest stretch of the fabric should run horizontally (across) on the pattern piece for the upper bra cup.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Larger breasts need firmer, more stable fabrics for the lower bra cup. Stabiliizers made from non-stretch nylon knit can be fused to fabrics for the lower cup to provide more support. Bonded lace and nylon tricot are both good choices for the lower cup fabrics.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Some breast shapes cannot wear bras with underwires. If the breast flesh extends back under the arm, a non underwire bra is likely to provide greater comfort.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Underwire casings can be sewn to the bra cup seams in non underwire bras to provide greater support. Wider elastic can also be used in non underwire bras to increase support.", sBodyText)
        ' The article ends on this list close, the only one of the module's articles that does not
        ' end on a picture.
        Call EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Builds the bust article: first an explanatory part made of plain paragraphs and step lists
    ''' with screenshots on how the dart point settings and their defaults work, then four problem
    ''' topics (bust too tight, bust too loose, excess fabric in the armscye, darts off the apex).
    ''' Several pictures are placed more than once, within this article and across others.
    ''' </summary>
    Friend Sub FGBustArticle(ByRef sBodyText As String)

        ' First-level title, followed at once by a second-level heading for the explanatory part.
        Call InsertHelpH1("Fit Guide - Bust and Bust Darts", sBodyText)

        Call InsertHelpH2("Dart Point Settings", sBodyText)

        ' InsertHelpRow is used for running paragraphs rather than bullets, and needs no open or
        ' close call around it; three such paragraphs come in a row.
        Call InsertHelpRow("The Dart Point Vertical and Dart Point Horizontal settings in Cameo determine the location of the marked bust point and the dart point locations for the side bust and front waist darts. The bust point is the fullest part of the bust mound.  It is not always were the nipple is positioned in your bra.", sBodyText)
        Call InsertHelpRow("The bust point (as determined by the two settings) is marked with a circle on the bodice front pattern. The dart point for the side bust dart and the front waist darts are measured out and down from this marked circle by the amount specified in the Upper Front Dart Length setting.", sBodyText)
        Call InsertHelpRow("See the on-screen Settings Help for illustrations on how to take the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)

        ' The first screenshot follows the three paragraphs directly.
        sImageName = sImagePath & "articles\fitguide\dartpt1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' The divider separates the screenshot from the paragraphs that introduce setting
        ' defaults.
        Call InsertHelpRow("Once you have tested your fitting garment and are satisfied with the position of the bust point and front darts, you can set defaults for these settings so that all of your styled patterns will be drafted accordingly.", sBodyText)
        Call InsertHelpRow("Set these dart defaults as follows:", sBodyText)

        ' The steps are split over two lists with a screenshot between them so each step sits next
        ' to the picture it describes; the first list has only one item.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "While on the Fit Garments screen, choose Defaults on the toolbar.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Picture for the first step, placed between the two step lists.
        sImageName = sImagePath & "articles\fitguide\dartpt2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Second step list, opened anew because the previous one was closed before the screenshot.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Darts Tab.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired amount for each setting from the drop-down box.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Check all the Save Defaults For check boxes as shown below and press the Save button on the Defaults screen.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Final screenshot of the defaults steps, followed by a divider before the first problem
        ' topic.
        sImageName = sImagePath & "articles\fitguide\dartpt3.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Start of the four problem topics, each a second-level heading followed by the usual
        ' problem and solution parts.
        Call InsertHelpH2("Bust Area Too Tight", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Four problem bullets describing the tight bust, then its picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fitting bodice is too tight over the fullest part of the bustline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The garment appears to be too short-waisted.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form over the most curved part of the bust out to the sideseams and waistline seam.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bustline feels as though it were squished.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\busttootight.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Five solution bullets, closed before the three pictures that illustrate them.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Chest Circumference measurement if the garment is too tight and cannot easily be closed.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Bra Cup Size to increase the bust cup adjustment, lengthen the center front seam and increase the dart uptake to provide more room for the bustline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "For button front styles, add a buttonhole at the bust level to prevent gaping.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the overall circumference of the garment is comfortable, increase the Side/Arm Point setting to move more fabric to the bodice front.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the side bust dart is too large, decrease the Dart Override setting to reduce the size of the side bust dart and add fabric to the armscye area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' BustTooTight3 is placed first, ahead of BustTooTight1 and BustTooTight2; the order comes
        ' from the calls, not the numbering. The same file is placed again in the "too loose"
        ' topic.
        sImageName = sImagePath & "articles\fitguide\BustTooTight3.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\BustTooTight1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\BustTooTight2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the "too tight" topic.
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Bust Area Too Loose", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, then the picture of the loose case.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fitting bodice sags over the bust area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Loose vertical wrinkles form over the side bust dart.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\busttooloose.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, each the reverse of one in the "too tight" topic.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Chest Circumference measurement if the garment is too loose overall when closed.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the overall circumference is comfortable, decrease the Bra Cup Size to reduce the size of the bust dart and the amount of fabric spread over the bustline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the side bust dart is too small, increase the Dart Override setting to increase the size of the side bust dart and remove fabric in the armscye area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Same file as the first picture of the "too tight" solution, shown again here for the
        ' opposite adjustment.
        sImageName = sImagePath & "articles\fitguide\BustTooTight3.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' dartoverridepos.png is placed here and again at the end of the next topic.
        sImageName = sImagePath & "articles\fitguide\dartoverridepos.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Third problem topic, about fabric gathering under the arm or in the armscye seam.
        Call InsertHelpH2("Too Much Fabric Under Arm or in Armscye", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' One problem bullet, then a picture of the dart-override case.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "When the sleeves are sewn to the fitting bodice, a dart tries to form in the armscye area or there is too much fabric under the arm or in the armscye seam.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\dartoverride.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, followed by three pictures that match them in order.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the armscye sags below the armpit, decrease the shoulder height measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the armscye does not sag, the dart uptake may not be sufficient to accommodate the fullness of the bustline. Pinch out and pin the dart formed in the armscye.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Measure the depth of the pinch up and set the Dart Override setting to this amount. The dart override setting will increase the size of the side bust dart uptake and will reduce the size of the front armhole.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Reuses the shoulder-height picture from the armscye and shoulders articles for the first
        ' solution bullet.
        sImageName = sImagePath & "articles\fitguide\shoulderheightneg.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\dartoverridepics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Second placement of dartoverridepos.png in this article.
        sImageName = sImagePath & "articles\fitguide\dartoverridepos.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Last topic of the bust article.
        Call InsertHelpH2("Bodice Darts Do Not Point to Apex of Bust", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The dart points of the side and waist darts are too high above the bustline or too low below the bustline.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\dartpoints.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Four solution bullets in two increase/decrease pairs, then one picture, which ends the
        ' article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Bust Point Vertical measurement to lower the darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Bust Point Vertical measurement to raise the darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Bust Point Horizontal to widen the darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Bust Point Horizontal to narrow the darts.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\dartposition.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the buttocks article from four topics in turn: pants too loose under the buttocks,
    ''' drooped buttocks, prominent buttocks and flat buttocks, each with a problem list and
    ''' picture, a divider, and a solution list with pictures.
    ''' </summary>
    Friend Sub FGButtocksArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Buttocks", sBodyText)

        ' First of the four topics.
        Call InsertHelpH2("Pants Too Loose Under Buttocks", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, closed before the picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "There is too much fabric between the legs below the crotch point.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Vertical wrinkles form as a result of the excess fabric and restricts movement.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\underbuttockstooloose.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' One solution bullet, still wrapped in its own open and close.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Back Crotch Extension setting and possibly the Front Crotch Extension setting if excess fabric appears between the legs in the front.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        
        sImageName = sImagePath & "articles\fitguide\buttocks1.png"
        ' Called without the Call keyword; in Visual Basic this is the same call as the others,
        ' with the same arguments and effect.
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' The divider and the next second-level heading sit together here, ending one topic and
        ' starting the next.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Drooped Buttocks", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Horizontal wrinkles form below the buttocks.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\droopedbuttocks.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Two solution bullets, followed by two pictures: the crotch shape tool first, then the
        ' drooped-buttocks result.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The back crotch curve can be dropped below the crotch depth using the Crotch Shape Tool to scoop it slightly.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "For less fabric, use the slim cut leg. Raise the knee depth slightly.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\crotchshape.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\droopedbuttocks1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' Third topic, the longest in this article.
        Call InsertHelpH2("Prominent Buttocks", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Five problem bullets, closed before the prominent-buttocks picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "There is not enough fabric to go over the buttocks.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form outward to the sideseams.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "In skirts, the front may be pulled enough to cup under the abdomen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "In pants, the fabric forms diagonal wrinkles across the buttocks and in the legs below the buttocks.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sideseams slant backward near the waistline.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\prominentbuttocks.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Six solution bullets, then three pictures in call order.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Circumference measurement needs to be taken at the largest circumference of the body below the waist. Increase the Hip Circumference measurement, if necessary.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lengthen or shorten the back darts to release the fabric above the largest body bulge.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Sideseam Movement setting to move the sideseam forward adding more fabric across the back. Use this setting carefully as it may cause the front to be too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Hip Depth measurement to increase the width across the back panel.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Raise the Center Back at Waist by choosing a negative number for the CB/Drop setting or possibly use the Wild Cut setting to increase the crotch length in the back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Slim Cut leg style and the Knee Width setting to reduce the of fabric in the thigh area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' buttocks2, buttocks3 and buttocks4 are placed one after another with no divider between
        ' them.
        sImageName = sImagePath & "articles\fitguide\buttocks2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\buttocks3.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\buttocks4.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' Last topic, the mirror of the prominent case.
        Call InsertHelpH2("Flat Buttocks", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Four problem bullets.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The garment is loose under the buttocks and there is too much fabric area causing vertical wrinkles to form below the darts.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "In pants, loose vertical folds appear from the sideseams and inseams toward the crease line of the pant legs.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The darts closest to the center back are creating too much shaping in that area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The hip line at the center back may droop.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\flatbuttocks.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Six solution bullets, then two closing pictures; the article ends on the second one.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Choose one Back Waist Dart for both skirts and pants.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Dart Position setting to move the darts closer to the sideseam.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "You may need to drop the center back at waist using the CB/Drop setting to eliminate excess fabric in the upper back area above the buttocks.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Check the back dart length. Shorten or lengthen such that they release fabric just above the largest body bulge.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Slim Cut Leg pant leg style and the Knee Width setting to control the amount fabric in the thigh area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Sideseam Movement setting to move the sideseam backward decreasing the amount of fabric across the back. Use this setting carefully as it may cause the front to be too loose.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\buttocks5.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\buttocks6.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the chest and shoulder-blade article from two opposite topics, too tight and too
    ''' loose. The shoulder widths picture is placed in both, and the tight topic ends with three
    ''' pictures against two for the loose one.
    ''' </summary>
    Friend Sub FGChestArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Chest and Shoulder Blades", sBodyText)

        ' First of two topics.
        Call InsertHelpH2("Front Chest or Back Shoulder Blades Too Tight", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, then the tight-chest picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Horizontal wrinkles pull across the front or back of the body from armscye to armscye.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap pulls toward the center front or center back of the body and the armscye looks too small.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\chesttootight.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Four solution bullets, closed before the three pictures.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Front Width measurement if the chest area is too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Back Shoulder Width measurement is the shoulder blade area is too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Armhole Shape Tool can be used to increase the width across the front chest and the back shoulder blade area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The armscye unsewn back dart style can be chosen to add room in the upper back area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\chestbladestootight.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' shoulderwidths.png appears here and again in the loose topic below.
        sImageName = sImagePath & "articles\fitguide\shoulderwidths.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\armscyeunsewndart.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the tight topic.
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Front Chest or Back Shoulder Blades Too Loose", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets for the loose case.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Vertical folds form at the center front or center back of the garment.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap falls off the shoulders and the armscye looks too large.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\chesttooloose.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets; the unsewn-dart item of the tight case has no counterpart here.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Front Width measurement if the chest area is too loose.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Back Shoulder Width measurement is the shoulder blade area is too loose.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Armhole Shape Tool can be used to decrease the width across the front chest and the back shoulder blade area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\chestbladestooloose.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Second placement of the same shoulder widths picture; the article ends here.
        sImageName = sImagePath & "articles\fitguide\shoulderwidths.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the crotch article from two topics, too short or tight and too long or loose, with a
    ''' note placed before the first problem heading.
    ''' </summary>
    Friend Sub FGCrotchArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Crotch", sBodyText)

        Call InsertHelpH2("Front and Back Crotch Too Short or Too Tight", sBodyText)

        ' The note sits between the topic heading and the problem heading, so it reads before
        ' either list.
        Call InsertHelpNoteHTML("Make sure crotch seam is trimmed and clipped.", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, then the picture of the short crotch.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fabric pulls into the crotch crevice binding against the crotch and forming diagonal wrinkles from the crotch point outward to the hip bones and buttocks.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fabric is loose above the hipline at the sideseam and just below the back dart points.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\crotchtooshort.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Five solution bullets, then one picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch length is not sufficient.  Remeasure crotch length to the level natural waistline and increase crotch length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "For a minor adjustment, increase the crotch ease.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Crotch Length measurement or the Crotch Extensions.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "You may need to increase the Hip Depth measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Dart Length settings.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\crotch1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the first topic; the second heading follows straight after the divider.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Front and Back Crotch Too Long or Too Loose", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Five problem bullets describing the long or loose case.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The crotch seam is too far below the body surface and inhibits walking.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles appear as the leg is moved forward.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "A horizontal dart folded out across the front from sideseam to sideseam indicates there is too much fabric vertically.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Vertical pull lines appear where the crotch curve begins to curve between the legs.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline is not at the natural waist.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\crotchtoolong.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Seven solution bullets. The multiply-by-4 rule in one of them is display text only;
        ' nothing in this module computes it.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Remeasure crotch length to the level natural waistline and increase crotch length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If a horizontal dart can be pinned across the front, measure the depth of this dart.  Multiply by 4 to determine the amount to decrease the Crotch Length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "For a small adjustment, reduce the crotch ease.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Hip Depth setting may also have to be decreased.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Shorten the back darts, if necessary, so that they release the fabric just above the largest area of the body.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Crotch Shape Tool to scoop our or deepen the front crotch curve.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "For a minor adjustment, increase the Front Crotch Extension setting.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Single picture that ends the article.
        sImageName = sImagePath & "articles\fitguide\crotch2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the hips and thighs article from four topics: curvy high hip, flat high hip, thigh
    ''' too tight and thigh too loose. The note placed in the first topic applies to all of them,
    ''' but is emitted only once.
    ''' </summary>
    Friend Sub FGHipsArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Hips and Thighs", sBodyText)

        Call InsertHelpH2("Curvy High Hip", sBodyText)

        ' Placed after the first topic heading and before its problem heading; it is not repeated
        ' in the later topics.
        Call InsertHelpNoteHTML("For ALL, pant and skirt fittings, check the waistline, hipline and pants crotch line to be sure they are level.", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets, then the curvy high hip picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The garment is too tight at the sideseams in the high hip area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The high hip may curve out abruptly just below the waist.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "On pants, diagonal wrinkles may form from the crotch point upward to the high hip area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\curvyhighhip.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Four solution bullets, then one picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Hip Depth measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Crotch Shape tool to reshape the crotch curve.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Front Darts may also need to be shortened to release the fabric over the high hip area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Hip Shape setting to straighten the pant sideseam if desired.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\curvyhip1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the curvy topic and starts the flat one.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Flat High Hip", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets for the flat high hip.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The garment is too loose at the sideseams in the high hip area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sides of the body slope from the waistline down to the hipline instead of curve.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\flathighhip.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, closed before the picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Hip Depth Measurement to flatten the sideseam at the high hip area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower the sideseam at the waistline using the SS/Drop setting, if necessary, to reduce the length of the sideseams in the high hip area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Hip Shape setting to flatten the hip curve.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\flathighhip1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the flat topic and starts the thigh topics.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Thigh and Leg Too Tight", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' One problem bullet for the tight thigh.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Horizontal wrinkles form around the thigh area indicating that there is not enough room in the pants legs for the thighs.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\thightootight.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, then one picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the hip ease setting and/or increase the Front and Back Crotch Extensions.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Tapered or Straight pant leg styles.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Hip Shape setting to straighten the sideseams and add ease through the thigh area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\thigh1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the tight-thigh topic.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Thigh and Leg Too Loose", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' One problem bullet for the loose thigh.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Vertical folds form between the legs in the thigh area indicating too much fabric in the thigh area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\thightooloose.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' One solution bullet, then the last picture of the article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Slim Cut pant leg style and the Knee Width setting to reduce the fabric in the thigh area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\thigh2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the neck article: a first part explaining the neck measurement, made of one
    ''' paragraph, a list and a picture, then one problem topic for a forward-thrusting neck that
    ''' ends with two pictures.
    ''' </summary>
    Friend Sub FGNeckArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Neck", sBodyText)

        ' A plain paragraph placed right under the title, before any list.
        Call InsertHelpRow("The purpose of the neck measurement is to determine the thickness of the neck from shoulder seam to shoulder seam.", sBodyText)

        ' Seven explanatory bullets; their references to colored lines concern the picture that
        ' follows and nothing in the code.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The neck measurement should be taken high and tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The program uses a formula along with the neck measurement to determine the length of the pink line shown in the diagram.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The neck measurement does not set the overall length of the jewel neckline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The drafted jewel neckline is a combination of the neck width, and front and back neckline depth default settings.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The neck defaults can be changed to adjust the neck width, front and back neck depth, as desired.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "A larger than average neck circumference (average is 13 - 14 inches) may result in the distance represented by the blue line as being longer than needed. The neck measurement should be reduced until the jewel neck drafts where desired.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "A smaller than average neck measurement may result in a neck that is too narrow. The neck measuement should be increased until the jewel neck drafts were desired.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Picture for the explanatory list, followed by a divider before the problem topic.
        sImageName = sImagePath & "articles\fitguide\neckmeas.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' The only problem topic of this article.
        Call InsertHelpH2("Forward Thrusting Neck", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, then the forward-neck picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "A horizontal fold forms just below the base of the jewel neckline and the front jewel neckline is too tight.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder seam pulls forward at the neck point. The back jewel neckline may rise at the center back.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\forwardneck.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, then two pictures in call order.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Some changes are only necessary when the jewel neckline is chosen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Front Neckline Depth setting first. This increase may be sufficient to push the shoulder seam back to the correct location.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If necessary, use the Neck Point setting to change the position of the shoulder seam at the neck point.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\forwardnecksettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Second settings picture; the article ends here.
        sImageName = sImagePath & "articles\fitguide\necksettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the shoulders article from three topics: sloping shoulders, square shoulders and
    ''' shoulder tip position. The first two place the same shoulder-height pictures used in the
    ''' armscye article, one negative and one positive.
    ''' </summary>
    Friend Sub FGShouldersArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Shoulders", sBodyText)

        Call InsertHelpH2("Sloping Shoulders", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets, then the sloping-shoulders picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulders angle down from the neckline at a sharper angle than average.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), " The sleeve cap falls of the top of the shoulder and the armscye appears to large.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form from neck to the lower armhole.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\slopingshoulders.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Two solution bullets, then a picture shared with other articles.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the shoulder height setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "To create the illusion of square shoulders, wear shoulder pads.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Same file as in the armscye "too large" topic and the bust article.
        sImageName = sImagePath & "articles\fitguide\shoulderheightneg.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' Second topic, the opposite case.
        Call InsertHelpH2("Square Shoulders", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets for square shoulders.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulders angle out from the neck at an almost 90 degree angle.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form from the shoulder, blade, and biceps areas.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The sleeve cap appears to be too short and pulls up.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\squareshoulders.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' One solution bullet, then the positive shoulder-height picture, also used in the armscye
        ' article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the shoulder height setting.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\shoulderheightpos.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Last topic, about where the shoulder seam sits.
        Call InsertHelpH2("Shoulder Tip", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shoulder seam on the fitting bodice is in front of or behind the shoulder tip.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\shouldertip.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Two solution bullets, forward and backward, then the picture that ends the article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "To move the shoulder point forward, increase the shoulder point setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "To move the shoulder point backward, decrease the shoulder point setting.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\shouldertipsettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the tummy article, which differs from most: four second-level topics (waist fit,
    ''' style options, dart options, hemline shapes), each with an optional paragraph, a list and
    ''' one picture, with no problem or solution headings. Its pictures come from a separate
    ''' TummyFit folder under the shared image path.
    ''' </summary>
    Friend Sub FGTummyArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Fit and Flatter the Tummy", sBodyText)

        Call InsertHelpH2("Waist Fit", sBodyText)

        ' Two plain paragraphs under the first topic heading, before its list.
        Call InsertHelpRow("Design options can give room to fit a tummy and also be a flattering look.", sBodyText)
        Call InsertHelpRow("Your measurements determine what option - fitted versus unfitted waist - may be best for you.", sBodyText)

        ' Three bullets on fitted versus unfitted waists.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The unfitted waist fit has a side seam that is straight. It drafts to the largest circumference (chest, waist, or hips).", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If there is more than 1 inch (2.5 cm) difference between these circumferences the fitted side seam is best.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fitted does not mean it needs to be snug.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' The TummyFit folder replaces the fitguide folder used elsewhere; the path is still built
        ' on the same shared sImagePath.
        sImageName = sImagePath & "articles\TummyFit\tummy1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Divider and heading together move on to the next topic.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Style Options", sBodyText)

        ' Five bullets, mixing design choices with sewing steps.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Empire style with a center front pleat can also give extra tummy room.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Depending on how much extra room you want, a tiny center front pleat may work.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Gathers across the front of the empire can be added by selecting the center front pleat and increasing the pleat width to allow for gathers.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Mark the far edge of the dart and the center front.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Gather the fabric between the outside edge of the darts and pin to the bodice. Spread the gathers evenly.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' One picture per topic in this article.
        sImageName = sImagePath & "articles\TummyFit\tummy2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Dart Options", sBodyText)

        ' Five bullets on dart choices.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "One easy option is to select one or more torso darts for the back but no torso darts for the front.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "With the fitted side seam, there is some shape at the side.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Darts in the back give a fitted look while no darts in the front provide room for the tummy.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If just a bit of extra room is wanted draft with two torso darts and only sew the one under the bust point.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The flared hemline with back torso darts and no front torso darts is also a good choice.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Picture for the dart options, followed by a divider.
        sImageName = sImagePath & "articles\TummyFit\tummy3.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Hemline Shapes", sBodyText)
        ' A paragraph placed between the heading and the list, as in the first topic.
        Call InsertHelpRow("A protruding tummy can cause the hem to pull up in front.", sBodyText)

        ' Two bullets, then the last picture of the article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Center Front Extension drops the front at the hemline, making the hem appear level when worn.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The shirt tail hem and the vee front hem are also flattering directing the eye down instead of at the tummy.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\TummyFit\tummy4.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the upper back article from three topics: dowager hump, rounded upper back and erect
    ''' upper back. The last two are opposites and place the same settings picture.
    ''' </summary>
    Friend Sub FGUpperBackArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Upper Back", sBodyText)

        ' First of three topics.
        Call InsertHelpH2("Dowager Hump", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Three problem bullets, then one picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The length and width of the upper back increases.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fitting bodice pulls tightly across the back of the neck and upper back area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The back jewel neckline may not be wide enough to accommodate the flesh in this area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\dowagerhump.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Seven solution bullets, then one settings picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Back Neckline Dart style option.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase or decrease the Back Neckline Dart length as needed to release fabric over the largest body bulge.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Center Back Length measurement", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If you increase the Center Back Length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Neck Circumference measurement slightly if more back neck width is needed.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Back Jewel Neck Depth setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Neck Point setting if more fabric is needed in the upper back at the shoulder/neck intersection.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\dowagerhumpsettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' Second topic, followed by its opposite below.
        Call InsertHelpH2("Rounded Upper Back", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets for the rounded back.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The bodice is too tight across the upper back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Diagonal wrinkles form from the mid point of the back armscye across the shoulder blade area up to the back neckline.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\roundedupperback.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Two solution bullets; roundedbacksettings.png is placed after them and again in the
        ' erect-back topic.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Center Back Length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "You may also have to increase the Back Shoulder Width measurement.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\roundedbacksettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)

        ' Last topic, mirroring the rounded back case.
        Call InsertHelpH2("Erect Upper Back", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets for the erect back.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The bodice is too loose across the upper back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Loose horizontal folds form across the shoulder blade area.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\erectupperback.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Two solution bullets, each the reverse of one in the rounded-back topic.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Center Back Length measurement.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "You may also have to decrease the Back Shoulder Width measurement.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' Second placement of the same settings picture; the article ends here.
        sImageName = sImagePath & "articles\fitguide\roundedbacksettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Builds the waist article from two topics: a waistline not parallel to the floor, and a
    ''' curved back. The first inserts a note with its own picture and divider between the problem
    ''' part and the solution heading, so it has two dividers before its solution.
    ''' </summary>
    Friend Sub FGWaistArticle(ByRef sBodyText As String)

        Call InsertHelpH1("Fit Guide - Waist", sBodyText)

        Call InsertHelpH2("Waistline Not Parallel to Floor", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Two problem bullets, then the waistline picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline seam does not lie parallel to the floor at center front or center back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The bodice pulls up or sags at the waistline center front or center back.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\waistline.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        ' The note text carries two span elements written with doubled quotes, which the Visual
        ' Basic string turns into single quote characters inside the markup.
        Call InsertHelpNoteHTML("<span class=""txt-dkbluebold"">The Center front length CANNOT be longer than Center Back Length.</span>  The pit of the neck at center front is <span class=""txt-dkbluebold"">ALWAYS</span> lower than the top of the spine at center back.", sBodyText)

        ' Picture belonging to the note, followed by its own divider before the solution heading.
        sImageName = sImagePath & "articles\fitguide\cfcblength.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Three solution bullets, then one picture.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Increase the Center Front or Center Back measurement if the waistline seam is pulling up.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Decrease the Center Front or Center Back measurement if the waistline is sagging.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The waistline should feel a bit too high but is correct if it lies parallel to the floor about 1 in (2.5 cm) above the navel and where the smallest indention of the waistline at the sideseam occurs.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\waistline1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Ends the first topic and starts the curved-back one.
        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH2("Curved Back", sBodyText)

        Call InsertHelpH3("Fitting Problem:", sBodyText)

        ' Six problem bullets, the longest problem list in this article.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fitting garment is too long just below the waistline at center back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "A tapering horizontal dart forms across the back just below the waistband indicating too much fabric in this area.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "This dart is frequently the result of the curved back posture.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The horizontal dart may not form on pants if the garment is binding in the crotch.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The fabric under the buttocks is too tight and forms wrinkles that slant toward the garment inseams.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The hip line and waistband may pull down in the back.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\fitguide\swayback.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        Call InsertHelpImageDivider(sBodyText)
        Call InsertHelpH3("Fitting Solution:", sBodyText)

        ' Five solution bullets, closed before the two final pictures.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Drop the center back at that waistline using the CB/Drop setting. If the drop is extreme, you may also need to drop the sideseam using the SS/Drop setting to smooth the waistline.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the waistband stands away from the body, check the pant waist setting.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "If the area of the body closest to the center back is fairly flat, the distance of the darts from center back may need to be increased. Use the Dart Position setting to move the dart away from center back.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Two back darts will likely be needed to control the fabric correctly above the buttocks.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "The Wild Cut may also be useful if the center back seam is standing away from the body. The Wild Cut increases the length of the center back crotch curve providing more room for the protruding buttocks.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' swayback1 then swayback2, with no divider between them; the second ends the article and
        ' the module.
        sImageName = sImagePath & "articles\fitguide\swayback1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

        sImageName = sImagePath & "articles\fitguide\swayback2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub
End Module
