' Builds an HTML help page for one style setting and writes it to the file at gsSettingsHelpHTML.
' GenerateSettingsHTML clears the shared sBodyText, adds the page head and table heading, has
' GetSettingsItem add the setting's content, then closes the table and document and overwrites the
' file. GetSettingsItem picks paragraphs, bullet lists, notes and an image path in one Select Case
' on the setting name. After that, a non-empty sImageName goes to PlaceSettingImageBelow, which
' adds a row with the image scaled down to about 900 pixels wide. Image rows go into the
' module-level sBodyText, so they reach the page only because GenerateSettingsHTML passes that
' field.
Option Explicit On
Imports System.IO
Module modSettingsHelp

  ''' <summary>
  ''' Page text being built. GenerateSettingsHTML resets it and writes it out. GetSettingsItem edits
  ''' it through its ByRef parameter when it is handed this field, and PlaceSettingImageBelow
  ''' appends to it directly, so all three share this one buffer. As a module field it keeps the
  ''' previous page's text until the next reset.
  ''' </summary>
  Private sBodyText As String
  ''' <summary>
  ''' Image chosen by the current Select Case branch and read by the check after End Select. Each
  ''' branch sets it, to String.Empty when no image is wanted. If a branch did not, the path left
  ''' from the previous call would be placed again.
  ''' </summary>
  Private sImageName As String
  ''' <summary>
  ''' Stylesheet path passed unchanged to InsertHTMLHeadHTML, so every settings page uses the same
  ''' stylesheet.
  ''' </summary>
  Private ReadOnly sCssFile As String = "css\settings.css"
  ''' <summary>
  ''' Column span for the bullet list rows. PlaceSettingImageBelow writes a colspan of 3 as literal
  ''' text, so list rows and image rows span the same columns only while this value stays "3".
  ''' </summary>
  Private ReadOnly sColSpan As String = "3"

  ''' <summary>
  ''' Folder for most setting images. It ends in a backslash so file names can be appended directly.
  ''' As a ReadOnly module field it is computed once, when the module is first used, from the value
  ''' gsSystemPath has at that moment. The bra branches build their paths from gsSystemPath at call
  ''' time instead.
  ''' </summary>
  Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\StyleSettings\"
  ''' <summary>
  ''' Produces the whole page for sSetting and replaces the help file with it. The calls run in page
  ''' order: head, table heading, setting content, table end, footer and document end. The text is
  ''' written to disk only after the last of them, so a failure partway leaves the old file
  ''' untouched.
  ''' </summary>
  Friend Sub GenerateSettingsHTML(ByVal sSetting As String)
    ' sBodyText keeps its value between calls, so it is emptied before the new page starts.
    ' Otherwise the previous page's markup would come first.
    sBodyText = String.Empty
    InsertHTMLHeadHTML("", sCssFile, sBodyText)
    ' The table heading is always "Style Settings" with gsBlueDivider. The name of the chosen
    ' setting appears later, as the H1 that GetSettingsItem adds.
    InsertTableHeadingHTML("Style Settings", gsBlueDivider, "2", sBodyText)

    ' Passing the module field ByRef makes GetSettingsItem's parameter refer to the same storage.
    ' Image rows that PlaceSettingImageBelow appends to the field therefore become part of the
    ' text that GetSettingsItem keeps extending.
    GetSettingsItem(sSetting, sBodyText)
    'End the table 
    EndHTMLTableHTML(sBodyText)
    InsertHelpFooterHTML(sBodyText)
    EndHTMLDoc(sBodyText)
    ' The False argument truncates any existing file, so the file holds only the current page. The
    ' Using block disposes the writer, which flushes and closes the file even if WriteLine throws.
    ' A missing folder or a locked file raises an exception that is not caught here.
    Using sw As New StreamWriter(gsSettingsHelpHTML, False)   'True to append, False to erase the file first.
      ' The whole page goes out in a single write, followed by one line break.
      sw.WriteLine(sBodyText)
    End Using
  End Sub
  ''' <summary>
  ''' Adds the heading and body for one setting. Names that share a branch, such as "Dart Length"
  ''' and "Back Shoulder Dart Length", get the same content except for the H1, which shows the name
  ''' as passed. Inside this method the ByRef parameter hides the module field of the same name,
  ''' while PlaceSettingImageBelow writes to the field. If a caller passes some other string, the
  ''' image rows go to the field rather than to that string.
  ''' </summary>
  Friend Sub GetSettingsItem(ByVal sSetting As String, ByRef sBodyText As String)
    ' The heading is the raw sSetting text, so a name that no Case matches still gets a heading
    ' above the Case Else prompt.
    InsertHelpH1(sSetting, sBodyText)
    ' Each label is compared with the whole string, so spelling, spacing and punctuation such as
    ' "Cb/Waist Drop" or "Side/Arm Point" must match what the caller sends. The first matching
    ' Case is the only one that runs.
    Select Case sSetting
      Case "Armhole Depth"
        ' Most branches follow this pattern: set sImageName to a file in sImagePath, then add text
        ' rows. The image is not added here. The check after End Select places it below the text.
        sImageName = sImagePath & "armholedepth.png"
        InsertHelpRow("Armhole depth sets the amount the armhole is raised or lowered at the sideseam.   An armhole depth of zero creates a pattern that fits like the fitting garment.  This setting is arbitrary and set based on the desired tightness or looseness in the armhole area.  Lowering the armhole will result in a larger, looser fitting armhole and sleeve but can make it difficult to raise your arms in some styles.  This setting is not available on all styles.", sBodyText)
      Case "Armhole Shape"
        sImageName = sImagePath & "armholeshape.png"
        InsertHelpRow("Armhole shape trues the armhole curves, if needed.  A combination of up/down and left/right movements can be used to smooth the armhole shape, if needed.  The Armhole Shape tool can also be used to add or subtract width across the front chest and the back shoulder blades.", sBodyText)
        ' Opens a bullet list row spanning sColSpan columns. Every CreateBulletListRowHTML in this
        ' Select is closed by an EndBulletListRowHTML before its branch ends, which keeps the
        ' table rows paired.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The step amount comes from SetUnitTextPositions, and its return value is joined into the
        ' sentence. The Crotch Shape and Neck Shape branches pass the same pair of amounts.
        AppendBulletItemHTMLArrow(GetArrowColor, "The up/down buttons move the curve control points up and down " & SetUnitTextPositions("1/10", "0.03") & " per click.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The left/right buttons move the curve control points left and right " & SetUnitTextPositions("1/10", "0.03") & " per click.", sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Back Vent Height"
        sImageName = sImagePath & "backvent.png"
        InsertHelpRow("Back vent height specifies the height of the jacket back vent.", sBodyText)
      Case "Belt Width"
        sImageName = sImagePath & "beltwidth.png"
        ' Only one paragraph and an image. The text has no computed parts, so editing it affects
        ' nothing else.
        InsertHelpRow("Belt width specifies the width of the peplum front and back belts.  Changes in belt width also change the length of the front and back bodice.", sBodyText)
      Case "Blousing"
        sImageName = sImagePath & "blousing.png"
        InsertHelpRow("Specifies an additional amount added to the bodice length for dresses and peplum blouses and jackets.  Blousing provides vertical ease in a garment with a waistline seam for greater freedom of movement.", sBodyText)
      Case "Bust Cup Adjustment"
        sImageName = sImagePath & "bustcupadj.png"
        InsertHelpRow("The bust cup adjustment provides more or less room in the garment front for the bustline.  It can be used to lengthen or shorten the center front length and to increase or decrease the dart uptake.  It can be used in conjunction with the dart override setting to fine tune the fit of garments over the bustline.  It can also be used to increase the drape in the cowl and pleated necklines, and the amount of gathers in the pleated and shirred necklines.", sBodyText)
      ' Adds three paragraphs and then a two-item list. The items split on one threshold, once as
      ' "less than" and once as "greater than or equal to", so together they cover every button
      ' size.
      Case "Button Size"
        sImageName = sImagePath & "buttonsize.png"
        InsertHelpRow("Controls the amount of overlap added to the center front or center back on the single breasted, double breasted, hidden placket, and back button closures for upper garments and the button front on a skirt.", sBodyText)
        InsertHelpRow("Changing the button size will change the width of the placket overlap.  Some styles including yoked styles will not be draft with buttonhole markings.   The button size setting will still change the amount of overlap added to the center front or center back even though there are no buttonhole markings.", sBodyText)
        InsertHelpRow("The placket or overlap is determined as follows:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each bullet joins the threshold returned by SetUnitTextPositions, fixed wording, and a
        ' second returned amount. Both bullets must use the same threshold pair for the two ranges
        ' to meet without a gap.
        AppendBulletItemHTMLArrow(GetArrowColor, "button size less than " & SetUnitTextPositions("3/4", "2") & " - 1/2 the selected button size + " & SetUnitTextPositions("1/4", "0.6"), sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "button size greater than or equal to " & SetUnitTextPositions("3/4", "2") & " - 1/2 the selected button size + " & SetUnitTextPositions("1/2", "1.25"), sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Casing Width"
        sImageName = sImagePath & "casingwidth.png"
        ' The blousing amount is built into the sentence by SetUnitTextPositions. The same inline
        ' approach appears in Chest Ease, Gathers, Number of Buttons, Seam Allowance, Shoulder
        ' Length and Wild Cut.
        InsertHelpRow("Casing width controls the width of the casing on some tops, drBeesses, jackets, jumpsuits, and activewear.  The casing width will be added to the overall length of the garment.  Whenever a casing is selected for these garment types, " & SetUnitTextPositions("2", "5") & " will be added for blousing.", sBodyText)
      Case "Center Front Extension"
        sImageName = sImagePath & "cfextension.png"
        InsertHelpRow("Lengthens the center front line at the hemline.  This setting can be used for a protruding tummy or maternity expansion to make the hemline at the center front parallel to the floor or to create a curved hemline for decorative purposes.", sBodyText)
      Case "Center Back Extension"
        sImageName = sImagePath & "cbextension.png"
        InsertHelpRow("Lengthens the center back line at the hemline.  This setting can be used for a protruding buttocks to make the hemline at the center back parallel to the floor or to create a curved hemline for decorative purposes.", sBodyText)
      ' Cb/Waist Drop, Cf/Waist Drop and Side/Waist Drop further down share one sentence pattern.
      ' Only the label, the image and the named position change.
      Case "Cb/Waist Drop"
        sImageName = sImagePath & "cbwaistdrop.png"
        InsertHelpRow("Specifies the distance the center back at the waist point is dropped down from the natural waistline for skirts and pants.  A postive number drops the center back down from the natural waist.  A negative number raises the center back up from the natural waist.", sBodyText)
      Case "Cf/Waist Drop"
        sImageName = sImagePath & "cfwaistdrop.png"
        InsertHelpRow("Specifies the distance the center front at the waist point is dropped down from the natural waistline for skirts and pants.  A postive number drops the center front down from the natural waist.  A negative number raises the center front up from the natural waist.", sBodyText)
      Case "Center Waist Depth"
        sImageName = sImagePath & "centerwaistdepth.png"
        InsertHelpRow("Specifies the distance the center front or center back at waistline is dropped or raised for pointed dress waistlines.", sBodyText)

      Case "Chest Ease"
        sImageName = sImagePath & "chestease.png"
        ' The ease threshold inside the paragraph comes from SetUnitTextPositions. The note that
        ' follows is a separate call, so it renders in its own note style rather than as part of
        ' this row.
        InsertHelpRow("Specifies the amount to add to the chest circumference.  Chest ease is added to the entire body circumference.  The chest circumference plus chest ease plus retail bra cup size determines the initial placement of the upper sideseam on blouses, dresses, jackets, jumpsuits, and sheaths.  The amount of ease added determines if a garment fits tight or loose around the chest.  Once chest ease is greater than " & SetUnitTextPositions("3", "7") & ", the shoulder length will also increases.", sBodyText)
        ' The note carries its own span markup. Doubled quotes produce the literal quote
        ' characters of the class attribute. The same note is repeated word for word in the Crotch
        ' Ease, Ease, Hip Ease and Waist Ease branches.
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING EASE</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)

      Case "Collar Points"
        sImageName = sImagePath & "collarpoints.png"
        InsertHelpRow("Collar points specifies the vertical distance for the points of the collar.  This setting is only available for the convertible, shirt, and dress shirt collars.", sBodyText)
      Case "Collar Spread"
        sImageName = sImagePath & "collarspread.png"
        InsertHelpRow("Collar spread specifies the horizontal distance between the collar points.  This setting is only available for the convertible, shirt, stand/fall, and dress shirt collars.", sBodyText)
      Case "Collar Width"
        sImageName = sImagePath & "collarwidth.png"
        InsertHelpRow("Collar width specifies the finished width of the collar at center back.  This setting will also control the width of the collar at the style line.", sBodyText)
      ' Adds one paragraph per cut, each starting with a span-styled name, and then a note. No
      ' bullet list is used, so there is no list row to close.
      Case "Crotch Cut"
        sImageName = sImagePath & "crotchcut.png"
        InsertHelpRow("The <span class=""txt-dkbluebold"">SLACK CUT</span> should cup under the buttocks and abdomen slightly. The slack cut falls in between the jean cut and the trouser cut in crotch length.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">TROUSER CUT</span> is looser than the slack cut. The back crotch extension is longer to provide more room in the seat and buttocks area. The trousers hang straight down from the abdomen and buttocks.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">JEAN CUT</span> is the closest fitting crotch cut. The crotch extension and front and back crotch lengths are considerably shorter than the slack cut and the jeans should hug the abdomen and buttocks.", sBodyText)
        InsertHelpRow("The <span class=""txt-dkbluebold"">CULOTTE CUT</span> has the longest front and back crotch extensions and hangs away from the abdomen and buttocks. Culottes are a loose fitting flared style.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING PANTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)


      Case "Crotch Ease"
        sImageName = sImagePath & "crotchease.png"
        InsertHelpRow("Crotch ease specifies the amount to add to the crotch length measurement to increase the length of the pants from the waistline to the crotch point.  The Crotch Ease setting raises or lower the crotch point.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING EASE</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      ' The three paragraphs are separate InsertHelpRow calls, so each becomes its own row rather
      ' than one long block.
      Case "Crotch Extension"
        sImageName = sImagePath & "crotchextension.png"
        InsertHelpRow("The front and back crotch extension specifies the distance the front and back crotch points on pants are extended.  The default extension is a distance determined by a formula based on the hip circumference.  A larger hip circumference has a greater front and back crotch extension.  The front crotch extension is initially shorter than the back crotch extension.", sBodyText)
        InsertHelpRow("This setting can be used to increase or decrease the front and back crotch length. Increasing the crotch extension settings will increase the fabric in the upper thigh area.", sBodyText)
        InsertHelpRow("Since the front and back crotches are curved, measure in Full Screen mode to determine the exact amount being added.", sBodyText)
      Case "Crotch Shape"
        sImageName = sImagePath & "crotchshape.png"
        ' Uses the same bullet layout and step amounts as Armhole Shape and Neck Shape. Only the
        ' paragraph and image differ.
        InsertHelpRow("The crotch shape tool is used to make minor changes to the crotch curve.  It moves the mid point on the crotch curve up and down and left and right which changes the shape of the curve and location where is changes from a straight line to curved under the abdomen or buttocks.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The up/down buttons move the curve control points up and down " & SetUnitTextPositions("1/10", "0.03") & " per click..", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The left/right buttons move the curve control points left and right " & SetUnitTextPositions("1/10", "0.03") & " per click.", sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Crotch Width"
        sImageName = sImagePath & "crotchwidth.png"
        InsertHelpRow("Crotch width specifies the finished width of the crotch panel for leotards, maillot swimsuits, and tankini and bikini panties.", sBodyText)
      Case "Cuff Width"
        ' The path here is gsSystemPath with nothing appended, which names a folder rather than a
        ' file. File.Exists returns False for a folder, so this branch shows only its
        ' cross-reference text.
        sImageName = gsSystemPath & ""
        InsertHelpRow("See Pant Cuff Width or Sleeve Cuff Width.", sBodyText)
      ' Both labels reach the same three subheaded sections, so asking for the back shoulder
      ' setting also shows the upper and lower dart text.
      Case "Dart Length", "Back Shoulder Dart Length"
        sImageName = sImagePath & "dartlengths.png"
        ' InsertHelpH2 adds subheadings within the same page. The paragraph after the third
        ' section talks about the upper and lower waist darts, not only the back shoulder one.
        InsertHelpH2("Upper Dart Length", sBodyText)
        InsertHelpRow("For upper bodice darts, this setting specifies the distance the dart point for the front and back bodice waistline darts is raised or lowered and the side bust dart is moved away from the bust point.", sBodyText)
        InsertHelpH2("Lower Dart Length", sBodyText)
        InsertHelpRow("For lower torso and skirt and pant darts, this setting specifies the length of the front and back waist darts down from the waistline.", sBodyText)
        InsertHelpH2("Back Shoulder Dart Length", sBodyText)
        InsertHelpRow("For the upper back shoulder dart, this setting specifies the length of the bodice back shoulder, armscye, neckline, and center darts.", sBodyText)
        InsertHelpRow("Changing the lengths of the upper and lower waist darts will affect the ease in the garment.  As the dart length gets longer, more fabric is removed and the garment will become snugger across the area controlled by the dart.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING DARTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Dart Override"
        sImageName = sImagePath & "dartoverride.png"
        InsertHelpRow("Dart override is used to increase or decrease the amount of the bust dart uptake.  This setting will also increase or decrease the length of the front armhole.  As cup size increases you may need to increase the dart override to provide enough room across the front for the breast mounds.  Changes in the dart override setting influence the amount of fabric or ease drafted in the front bodice.  As chest ease is increased, the dart override should be decreased to reduce the amount of bustline shaping and reduce ""dart pointiness"".", sBodyText)
        ' The sign rules sit in a bullet list between the paragraph and the note, so the note
        ' stays last, as in the other branches that end with a note.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A negative setting decreases the size of the bust dart and makes the armhole larger.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A positive setting increases the bust dart and makes the armhole smaller.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING DARTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Dart Point Horizontal"
        sImageName = sImagePath & "dartpthorz.png"
        InsertHelpRow("Specifies the horizontal location of the bust point and the dart point for the side bust and waistline darts.  This setting places the dart points horizontally from the center front of the garment.  On the body, measure the distance from bust apex to bust apex and enter one half of this distance as the Dart Point Horizontal setting.", sBodyText)
      Case "Dart Point Vertical"
        sImageName = sImagePath & "dartptvert.png"
        InsertHelpRow("Specifies the vertical location of the bust point and the side bust and waistline darts down from the shoulder/neck intersection.  The bust point and front bodice darts are raised or lowered with this setting.", sBodyText)

      Case "Dart Position"
        sImageName = sImagePath & "dartposition.png"
        InsertHelpRow("The first front dart position setting specifies the distance from the center front at waist to draw the first front waistline dart.  This setting is only available on pants and skirts.  Location of darts for blouses, jackets, jumpsuits, and sheaths are determined by the location of the bust point as set by the Bust Point Horizontal setting.", sBodyText)
        InsertHelpRow("The back dart position and back torso dart position settings specify the distance from the center back at waist to draw the first back waistline or back torso dart.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING DARTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Ease"
        sImageName = sImagePath & "ease.png"
        InsertHelpRow("Ease specifies the amount to add to the chest, waist, and hip circumference measurements.  The amount of ease added determines if a garment fits tight or loose.  The crotch ease setting changes the depth of the crotch raising or lowering the crotch point.  See also chest ease, waist ease, hip ease, and crotch ease.", sBodyText)
        InsertHelpRow("Some styles have additional design ease - ease necessary to creating the specific style.  View the patterns with the on-screen sloper displayed to see how fit and design ease affect the drafts.  The pink fitting garment overlay is for display purposes only and does not affect the drafted patterns.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING EASE</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Facing Width"
        ' The image file name "facings.png" does not follow the label. Both the label and the file
        ' must be kept in step when either changes.
        sImageName = sImagePath & "facings.png"
        InsertHelpRow("Facing width specifies the width of armhole, neckline, and waistline facings.", sBodyText)

      Case "Flare"
        sImageName = sImagePath & "flare.png"
        InsertHelpRow("Flare controls the amount of flare added to the sideseams for blouses, dresses, sheaths, skirts, and jackets.  The flare setting will have no effect on the amount of flare added to the sideseams of the a-line skirt and skirts for drop waist bodices.  These skirts are drafted based on the amount of dart uptake and so additional flare cannot be added.  The amount of flare specified is added to EACH sideseam.  The flared hemline sweep will add ease across the high hip and hip area based on the amount of flare selected.", sBodyText)
        ' Pant Flare has its own branch further down. This note is plain text, so it creates no
        ' link.
        InsertHelpNoteHTML("See also Pant Flare.", sBodyText)
      Case "Flare Depth"
        sImageName = sImagePath & "flaredepth.png"
        InsertHelpRow("Flare depth specifies the distance down from the waistline that the flare of the skirt hem begins.  The flare depth setting will change the point at which the sideseams and princess seams flare and consequently how loose or snug the garment is through the hip area.", sBodyText)

      ' Shows two images. It places fitgarmentoverlay.png itself, in the middle of the branch, and
      ' leaves OverlayDefaults.png in sImageName. The check after End Select then adds that second
      ' image at the end of the content.
      Case "Fit Garment Overlay"
        InsertHelpRow("The patterns can be viewed with the on-screen Fit Garment Overlay to show how each style changes from fit garments that were sewn.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The on-screen Fit Garment Overlay appears as a pink outline on top of the drafted patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The on-screen Fit Garment Overlay can be toggled on or off by choosing Show/Hide Overlay on the Classic Interface garments screens.", sBodyText)
        ' A literal color name replaces GetArrowColor for this bullet. Other lists pass "green",
        ' "gold" or "gray" the same way as the first argument.
        AppendBulletItemHTMLArrow("green", "You can change the appearance of the Fit Garment Overlay by setting defaults for Fit Garments on the Defaults screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpNoteHTML("The pink Fit Garment Overlay is for display purposes only and does not affect the drafting of the patterns.", sBodyText)
        sImageName = sImagePath & "fitgarmentoverlay.png"
        ' sImageName was just built from the non-empty sImagePath, so this check passes. Whether a
        ' row appears depends only on whether the file exists. The row comes after the note and
        ' before the second image.
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)

        ' Not placed here. The shared check after End Select adds this image as the branch's
        ' second image row.
        sImageName = sImagePath & "OverlayDefaults.png"
      Case "Front Darts"
        sImageName = sImagePath & "PMKFrontDarts.png"
        InsertHelpRow("Front darts specifies whether the bodice patterns are drafted with a side bust dart or no dart.", sBodyText)
      ' Three labels share this text and image. The H1 still shows whichever of the three was
      ' passed.
      Case "Gathers", "Skirt Gathers", "Hemline Gathers"
        sImageName = sImagePath & "rufflegathers.png"
        ' The ratio range in the sentence is two SetUnitTextPositions results joined by " to ".
        InsertHelpRow("Gathers specifies the amount of fabric added to create ruffles, gathered skirts, gathered peplums, gathered belts, or gathered midriffs. The amount specified in the drop-down box is multiplied by the total circumference of the selected garment option.  Gathers of " & SetUnitTextPositions("2.5", "6") & " to " & SetUnitTextPositions("3", "7") & " is the most common gather ratio.", sBodyText)
      Case "Godet Height"
        sImageName = sImagePath & "godetheight.png"
        InsertHelpRow("Godet height sets the height of godets selected as a hemline treatment.", sBodyText)
      Case "Godet Width"
        sImageName = sImagePath & "godetwidth.png"
        InsertHelpRow("Godet width sets the width of godets selected as a hemline treatment at their base.", sBodyText)
      Case "Hem Allowance"
        sImageName = sImagePath & "hemallowance.png"
        InsertHelpRow("The hem width setting specifies the hem allowance for blouses, dresses, jackets, jumpsuits, pants, sheaths, and skirts.  This setting does not affect the hem allowance for sleeves.  The seam allowances must be set higher than 0 for the hem allowance to be visible.", sBodyText)
      Case "Hem Length"
        ' hemlength.png is also used by the Blouse, Sheath and Skirt Length Settings branches
        ' further down, so replacing the file changes all four pages.
        sImageName = sImagePath & "hemlength.png"
        InsertHelpRow("Hem length sets the length of garments measured from the center back or waistline to the hemline.  Blouses, dresses, jackets, and sheaths are measured from the center back at neck.  Skirts are measured from the center back at the natural waistline.  You can set default lengths at mini, knee, midi, maxi, and floor lengths.", sBodyText)

      Case "Hemline Width"
        sImageName = sImagePath & "hemlinewidth.png"
        InsertHelpRow("Hemline width specifies the width of the hemline treatment from the top to bottom.  The hemline width IS NOT subtracted from the neckline to hem or waistline to hem length set for the garment. This setting applies to ruffles, flounces, graduated flounces, handkerchief, ribbing, and pleats.", sBodyText)
      Case "Hem Shape Depth"
        sImageName = sImagePath & "hemdepth.png"
        InsertHelpRow("Hem shape depth specifies the distance as measured down from the hemline at sideseam or center for the front, back, and side hem shapes.", sBodyText)
      Case "Hip Depth"
        sImageName = sImagePath & "hipdepth.png"
        InsertHelpRow("The hip depth setting is measured from the natural waist down the side of the body to where front and back hip curve ends at the sideseam.  This setting determines the initial pants crotch break.  This is the point where the center front and center back crotches change from a straight line to curve between the legs.", sBodyText)
      Case "Hip Ease"
        sImageName = sImagePath & "hipease.png"
        InsertHelpRow("Hip ease specifies the amount to add to the hip circumference.  The amount of ease added determines if a garment fits tight or loose around the hip at the hip depth setting.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING EASE</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Hip Shape"
        sImageName = sImagePath & "hipshape.png"
        InsertHelpRow("Specifies the distance down from the hip depth at the sideseam to straighten the sideseam on pant styles.  The hip shape setting can be used to add or remove ease across the hip, crotch, and upper thigh area in pants.  As the hip shape setting is increased, the pants become wider across the hip area allowing for a more boxy lower torso.", sBodyText)
      ' Horizontal Stretch and Vertical Stretch use matching text that differs only in direction
      ' and image. Both are separate from the Stretch Type branch.
      Case "Horizontal Stretch"
        sImageName = sImagePath & "horizontalstretch.png"
        InsertHelpRow("Horizontal stretch specifies the percentage to shrink the patterns in the horizontal direction to accommodate a stretch knit.  A stretch gauge has been provided so that you may determine they amount of stretch in your fabrics.", sBodyText)

      ' The short label and the "Pant" label both reach this branch, as in the Knee Depth, Knee
      ' Width, Pant Hem Move and Pant Hem Circum groups. inseamlength.png is also used by Pant
      ' Length Settings.
      Case "Inseam Length", "Pant Inseam Length"
        sImageName = sImagePath & "inseamlength.png"
        InsertHelpRow("Inseam length specifies the length of the pants inseam as measured from the crotch point down to the hemline.", sBodyText)

      Case "Kick Pleat Height"
        sImageName = sImagePath & "kickpleatheight.png"
        InsertHelpRow("Kick pleat height specifies the height of the front and back skirt kick pleats.", sBodyText)
      Case "Knee Depth", "Pant Knee Depth"
        sImageName = sImagePath & "kneedepth.png"
        InsertHelpRow("Knee depth specifies the location of the knee line for slim cut, flared, and boot cut leg styles.  The knee line is the flare depth line for flared and boot cut leg styles.  Raising or lowering the knee line with the knee depth setting will change the fit of the pants through the upper thigh area.", sBodyText)
      Case "Knee Width", "Pant Knee Width"
        sImageName = sImagePath & "kneewidth.png"
        InsertHelpRow("For a knee width of 0 the knee width is the same as the pants hem circumference.  A knee setting of .5 would add .5 to front and back on each side of the grain line or a total of 2 inches.  Increasing the knee width setting will add ease to the upper thigh area.", sBodyText)

      Case "Lapel Angle"
        sImageName = sImagePath & "lapelangle.png"
        InsertHelpRow("Lapel angle specifies the angle for the lapel portion of the lapel neckline.  An angle of 0, creates a lapel that is straight across. A positive number angles the lapel upward.  A negative number angles the lapel downward.  See also Notch Angle.", sBodyText)
      Case "Lapel Width"
        sImageName = sImagePath & "lapelwidth.png"
        InsertHelpRow("Lapel width specifies the horizontal width of the lapel portion of the lapel neckline.  See also Notch Width.", sBodyText)

      Case "Neck Depth"
        sImageName = sImagePath & "neckdepth.png"
        InsertHelpRow("The front and back neck depth settings specify the depth of the neckline down from the center front at neck or center back at neck.  You may need to experiment with neckline depth to produce the desired results on a lapel or shawl collar.  If the depth is too shallow, these collars will not draft properly.  The neckline depth setting determines the break of a lapel or shawl collar.", sBodyText)
      Case "Neck Width"
        sImageName = sImagePath & "neckwidth.png"
        InsertHelpRow("The neck width setting moves the neckline out along the shoulder line the specified distance making the neck opening larger and the shoulder line shorter.", sBodyText)
      Case "Neck Split"
        sImageName = sImagePath & "necksplit.png"
        InsertHelpRow("The neck split setting shifts the neck point at the shoulder to change the width across the front and back necklines.  This setting will also shift the front and back shoulder points.", sBodyText)
        ' Neck Split gives the two sign cases as bullets. Neck Point below states its positive
        ' case in the paragraph and its negative case in the first bullet.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A positive setting makes the front neck width and front shoulder width smaller and the back neck width and back shoulder width larger.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A negative setting makes the front neck width and front shoulder width larger and the back neck width and back shoulder width smaller.", sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Neck Point"
        sImageName = sImagePath & "neckpoint.png"
        InsertHelpRow("A positive neck point number moves the shoulder point at the neckline forward toward the front of the garment.  The front neck depth will become more shallow and the back neck depth will become deeper.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A negative neck point number moves the shoulder point at neckline backward toward the back of the garment.  The back neck depth will become more shallow and the front neck depth will become deeper.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "This setting does not change the total neck circumference or change the shape of the neck.", sBodyText)
        ' The third bullet in Neck Point, Neck Shape and Shoulder Length uses the literal "green"
        ' where the first two use GetArrowColor.
        AppendBulletItemHTMLArrow("green", "You may need to increase the front and back neck depth to make a more comfortable jewel neckline.  Use the front and back neck depth settings to raise or lower CF and Cb neck.", sBodyText)
        EndBulletListRowHTML(sBodyText)

      Case "Neck Shape"
        sImageName = sImagePath & "neckshape.png"
        InsertHelpRow("The neck shape tool changes the shape of the front and back neckline curves.  A combination of up/down and left/right movements can be used to smooth the neckline shape, if needed and to create new neckline shapes.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The up/down buttons move the curve control points up and down " & SetUnitTextPositions("1/10", "0.03") & " per click.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The left/right buttons move the curve control points left and right " & SetUnitTextPositions("1/10", "0.03") & " per click.", sBodyText)
        AppendBulletItemHTMLArrow("green", "The neck shape tool is not available for the jewel neckline.", sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Notch Angle"
        sImageName = sImagePath & "notchangle.png"
        ' Notch Angle uses the same sign rule as Lapel Angle. Each of the four Notch branches has
        ' one paragraph and its own image.
        InsertHelpRow("Notch angle specifies the angle of the notch for the notched collar.  An angle of 0, creates a notch that is straight across. A positive number angles the notch upward.  A negative number angles the notch downward.", sBodyText)
      Case "Notch Collar Point"
        sImageName = sImagePath & "notchcollarpoint.png"
        InsertHelpRow("Collar point specifies the width of the collar point on the notched collar for the lapel neckline.", sBodyText)
      Case "Notch Depth"
        sImageName = sImagePath & "notchdepth.png"
        InsertHelpRow("Notch depth specifies the distance the notched collar notch is drawn down from the center front at the neck.", sBodyText)
      Case "Notch Width"
        sImageName = sImagePath & "notchwidth.png"
        InsertHelpRow("Notch width specifies the horizontal width of the notched collar notch.", sBodyText)

      Case "Number of Buttons"
        sImageName = sImagePath & "numbuttons.png"
        ' The top-button offset in the text is half the button width plus an amount from
        ' SetUnitTextPositions. The rest of the paragraph is fixed text.
        InsertHelpRow("The number of buttons places the specified number of buttons on the center front or center back line.  Some styles including the yoked styles will not draft with buttonholes markings.  The top button is placed 1/2 the button width + " & SetUnitTextPositions("3/8", "1") & " below the neckline or waistline seam.  The other are evenly spaced below the top button.  The program does not automatically place a button at bust level.  Change the number of buttons to get the desired placement.", sBodyText)
      Case "Number of Pleats"
        sImageName = sImagePath & "numpleats.png"
        InsertHelpRow("Number of pleats specifies the number of pleats for pleated options such as the knife pleated skirt.", sBodyText)
      Case "Pant Cuff Width"
        sImageName = sImagePath & "pantcuffwidth.png"
        InsertHelpRow("Pant cuff width specifies the width of pant cuffs when selected as a hemline treatment.", sBodyText)
      Case "Pant Flare"
        sImageName = sImagePath & "pantflare.png"
        InsertHelpRow("Pant flare Sets the amount of flare added to the sideseam and inseam of the pant leg when the flared or boot cut pant leg styles are selected.  The amount of flare selected is divided by 2 and added to each inseam and sideseam.  Finished hem circumference is based on the amount of flare selected.  You can measure the finished circumference in Show Full Screen.", sBodyText)

      ' The order of labels inside a Case does not matter. "Pant Hem Move" and "Hem Move" lead to
      ' the same text and image.
      Case "Pant Hem Move", "Hem Move"
        sImageName = sImagePath & "panthemmove.png"
        InsertHelpRow("Pant hem move specifies the amount to move the pants hemline forward or backward.  A positive setting moves the hemline toward the sideseams.  This setting is typically made for bow legs.  A negative setting moves the hemline toward the inseams.  This setting is typically made to accommodate knock knees.", sBodyText)
      Case "Pant Hem Circum", "Hem Circum"
        sImageName = sImagePath & "panthemcir.png"
        InsertHelpRow("Pant hem circumference specifies the finished circumference of pant legs for the tapered and slim cut leg styles.  This setting is available for pants and jumpsuits.  Default settings for pant hem circumferences at various pant lengths can be made on the Defaults screen.  Hem circumference does not affect straight, flared, or boot cut leg styles.  Increasing the pant hem circumference will add ease to the upper thigh area for the tapered pant leg style.", sBodyText)
      Case "Pant Panel Width"
        sImageName = sImagePath & "pantpanelwidth.png"
        InsertHelpRow("Pant panel width specifies the width of the side panel for the panel pant.", sBodyText)
      Case "Pant Waist Circum"
        sImageName = sImagePath & "pantwaistcir.png"
        ' Pant Waist Circum, Skirt/Pant Waist Circum and Skirt Waist Circum are separate branches
        ' with separate images. Each name has to match its own Case.
        InsertHelpRow("Pant waist circumference specifies the circumference of the waistline on pants.  The setting does not include any waist ease settings.  The pant waist circumference should be increased as you drop the pants down from the natural waistline using the CF/Drop, CB/Drop and SS/Drop settings.", sBodyText)
      Case "Peak Depth"
        sImageName = sImagePath & "peakdepth.png"
        InsertHelpRow("Peak depth specifies the depth of the notched collar peak when the semi peaked notch type is selected.", sBodyText)
      Case "Pleat Depth"
        sImageName = sImagePath & "pleatdepth.png"
        InsertHelpRow("Specifies the pleat depth for the pleated items such as the knife pleat skirt, pleated peplum, box pleated pants, and pleated hemline treatment.", sBodyText)
      Case "Pleat Width"
        sImageName = sImagePath & "pleatwidth.png"
        InsertHelpRow("Pleat width specifies the width of pleats when the pleated styles such as the pleated skirt, trouser pleated pants, or knife pleats are selected.", sBodyText)
      Case "Pocket Bag Depth"
        sImageName = sImagePath & "pocketbagdepth.png"
        InsertHelpRow("Pocket bag depth sets the depth of the pocket bag for control inseam, trouser, scoop, western, jeans, and pointed pockets.", sBodyText)
      Case "Pocket Depth"
        sImageName = sImagePath & "pocketdepth.png"
        InsertHelpRow("Pocket depth sets the depth of the pocket opening from the waistline down along the sideseam for the trouser, western, and scoop, jeans, and pointed pockets.  The depth available is controlled by the hip depth.  Pocket depth may not be greater than the hip depth.", sBodyText)
      Case "Pocket Height"
        sImageName = sImagePath & "pocketheight.png"
        InsertHelpRow("Pocket height sets the height of applied pockets and flaps.", sBodyText)
      Case "Pocket Opening"
        sImageName = sImagePath & "pocketopening.png"
        InsertHelpRow("Pocket opening sets the width of the pocket opening from the waistline at sideseam toward the center front for the trouser, western, jeans, scoop, and pointed pockets.", sBodyText)
      Case "Pocket Width"
        sImageName = sImagePath & "pocketwidth.png"
        InsertHelpRow("Pocket width sets the width of applied pockets and flaps.", sBodyText)


      Case "Raise Waistline"
        sImageName = sImagePath & "raisewaistline.png"
        InsertHelpRow("Raise waistline sets the amount the styleline on the Drop, Empire, and Midriff bodices can be raised or lowered from the natural waistline.", sBodyText)

      Case "Seam Allowance"
        sImageName = sImagePath & "seams.png"
        ' The upper bound of the range is produced by SetUnitTextPositions. The lower bound 0 is
        ' fixed text.
        InsertHelpRow("Seam allowances from 0 to " & SetUnitTextPositions("1.25", "3") & " are available.  When the seam allowances are set higher than 0, you will see both the stitching lines and the cutting lines around the perimeter of your patterns.", sBodyText)

      Case "Shoulder Dart Position"
        sImageName = sImagePath & "shoulderdartpos.png"
        InsertHelpRow("Shoulder dart position specifies the location of the shoulder dart opening or shoulder princess seam line on the shoulder line.", sBodyText)
      Case "Shoulder Height"
        sImageName = sImagePath & "shoulderheight.png"
        InsertHelpRow("Shoulder height determines the amount that the shoulder point is raised or lowered to change the angle of the shoulder line and add or subtract ease in the shoulder/armscye area.  The shoulder height setting can also be used to accommodate a shoulder pad .", sBodyText)
      Case "Shoulder Length"
        sImageName = sImagePath & "shoulderlength.png"
        InsertHelpRow("Shoulder length specifies the distance to length or shorten the shoulder line.  This setting is used to draft different styles and should NOT be used to adjust the body measurements.  Increasing or decreasing the shoulder length setting changes the amount of ease in the upper shoulder/armscye area.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A shoulder length setting greater than 0 creates a casual armhole and flatter sleeve cap.  Some sleeve styles will not be available when the shoulder setting is greater than 0.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A shoulder length setting less than 0 creates a sleeveless armhole and disables all sleeve styles except the binding and armhole facing.", sBodyText)
        ' The sleeve cap amount in this bullet is also a SetUnitTextPositions result, so it
        ' renders the same way as the inline amounts in paragraphs.
        AppendBulletItemHTMLArrow("green", "This setting also controls the initial sleeve cap height for some sleeves. The puff, leg o-mutton, and juliette sleeves are drafted with the shoulder length setting at " & SetUnitTextPositions("1/2", "1.25") & ".", sBodyText)
        EndBulletListRowHTML(sBodyText)
      Case "Shoulder Point"
        sImageName = sImagePath & "shoulderpoint.png"
        InsertHelpRow("The shoulder point setting specifies the distance to move the shoulder point at the armscye forward or backward.", sBodyText)
        ' Shoulder Point lists its positive and negative cases as bullets, the same layout Neck
        ' Split uses for its sign cases.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A positive shoulder point number moves the shoulder point at the armscye forward toward the front of the garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A negative shoulder point number moves the shoulder point at the armscye backward toward the back of the garment.", sBodyText)
        EndBulletListRowHTML(sBodyText)

      Case "Side/Arm Point"
        sImageName = sImagePath & "sidearmpoint.png"
        ' Side/Arm Point, Side/Waist Point and Side/Hip Point describe redistribution between
        ' front and back. Each is a single paragraph with its own image.
        InsertHelpRow("Side/arm point specifies the amount to move the point where the sideseam intersects the armscye.  A positive number moves the side/arm point towards the bodice back adding more fabric to the bodice front.  A negative number moves the side/arm point towards the bodice front adding more fabric to the bodice back.  This setting does not change the finished chest circumference.  It can only change the distribution of the chest circumference plus chest ease between the front and back garment patterns.", sBodyText)
      Case "Side/Waist Point"
        sImageName = sImagePath & "sidewaistpoint.png"
        InsertHelpRow("Side/waist point specifies the amount to change the distribution of fabric between the front and back of the garment at the waist.  A positive number decreases the size of the front waist darts and increases the size of the back waist darts add fabric to the front.  A negative number decreases the width of the back waist darts and increases the width of the front waist darts to add fabric to the back.  This setting does not change the total waist circumference plus ease.  It can only change the distribution of the waist circumference plus waist ease between the front and back garment patterns.", sBodyText)
      Case "Side/Hip Point"
        sImageName = sImagePath & "sidehippoint.png"
        InsertHelpRow("Side/hip point specifies the amount to move the point where the sideseam intersects the hipline.  A positive number moves the side/hip point towards the bodice back adding more fabric to the bodice front.  A negative number moves the side/hip point towards the bodice front adding more fabric to the bodice back.  This setting does not change the finished hip circumference.  It can only change the distribution of the hip circumference plus hip ease between the front and back garment patterns.", sBodyText)
      Case "Sideseam Movement"
        sImageName = sImagePath & "sideseammovement.png"
        InsertHelpRow("Sideseam movement moves the sideseam forward or backward on pants and skirts.  The initial placement of the sideseam on pants and skirts is one quarter of the hip circumference measurement plus specified hip  ease.  The sideseam movement setting can be used to add more fabric to the front pant or skirt or more fabric to the back pant or skirt.  A positive number increase the width across the front and decreases the width across the back.  A negative number increases the width across the back and decreases the width across the front. This setting does not change the total circumference of measurements plus ease.  It can only change the distribution of the hip circumference plus hip ease between the front and back garment patterns.", sBodyText)
      Case "Side/Waist Drop"
        sImageName = sImagePath & "ssdrop.png"
        InsertHelpRow("Side/waist drop specifies the distance the sideseam at the waist point is dropped down from the natural waistline for skirts and pants.  A postive number drops the sideseam down from the natural waist.  A negative number raises the sideseam up from the natural waist.", sBodyText)
      Case "Skirt/Pant Waist Circum"
        sImageName = sImagePath & "skirtpantwaist.png"
        InsertHelpRow("Skirt/pant waist circumference specifies the circumference of the waistline on pants and skirts.  The setting does not include any waist ease settings.  The skirt/pant waist circumference should be increased as you drop the garment down from the natural waistline using the CF/Drop, CB/Drop and SS/Drop settings.", sBodyText)
      Case "Skirt Waist Circum"
        sImageName = sImagePath & "skirtwaist.png"
        InsertHelpRow("Skirt waist circumference specifies the circumference of the waistline on skirts.  The setting does not include any waist ease settings. The skirt waist circumference should be increased as you drop the skirt down from the natural waistline using the CF/Drop, CB/Drop and SS/Drop settings.", sBodyText)

      ' Accepts the name with or without "Sleeve", as do Cap Height, Cuff Length, Elbow Circum and
      ' Elbow Depth below.
      Case "Cap Ease", "Sleeve Cap Ease"
        sImageName = sImagePath & "capease.png"
        InsertHelpRow("Sleeve cap ease increases or decrease the amount of ease in the sleeve cap as compared to the length of the front and back armholes.  The length of the sleeve cap will increase or decrease as you change this setting.  Decreasing the sleeve cap ease can reduce the amount of fabric in the cap area over the upper arm causing the sleeve to become too tight and making it difficult to raise your arm.", sBodyText)
      Case "Sleeve Cap Gathers"
        sImageName = sImagePath & "sleevegathers.png"
        InsertHelpRow("Sleeve cap gather ratio sets the amount of fabric added to the sleeve cap line for gathering to the armhole.", sBodyText)

      Case "Cap Height", "Sleeve Cap Height"
        sImageName = sImagePath & "sleevecapheight.png"
        ' This paragraph uses the class textBold, while the notes use txt-dkbluebold. A span is
        ' styled only if its class is defined in the stylesheet the page loads.
        InsertHelpRow("Cap height specifies the amount to raise or lower the sleeve cap from the initial cap height drafted.  Raising the sleeve cap increases the sleeve cap ease.  See the section on <span class=""textBold"">Understanding Armholes and Sleeves in the Measuring Guide</span> for a discussion of how cap height affects the overall fit of a sleeve.  This setting is not available on all sleeve styles.", sBodyText)

      Case "Cuff Length", "Sleeve Cuff Length"
        sImageName = sImagePath & "sleevecufflength.png"
        InsertHelpRow("Sleeve cuff length specifies the length of the finished cuff from the left to the right side.  This setting will determine how tight or loose the cuff is around the wrist, forearm, or bicep. For the straight hem shape the sleeve circumference drafts to the sleeve cuff length.  For sleeves that are to be pleated or gathered to a cuff select the desired hem shape.", sBodyText)
      Case "Sleeve Cuff Width"
        sImageName = sImagePath & "sleevecuffwidth.png"
        InsertHelpRow("Sleeve cuff width sets the finished width of sleeve cuffs for both bicep and wrist locations.  Some cuff patterns will be drafted at twice the amount specified so that the cuff  can be turned and stitched.  The program does not change the sleeve length for a cuff.  Determine the sleeve length based on the width of cuff selected and the desired sleeve blousing.", sBodyText)
      Case "Elbow Circum", "Sleeve Elbow Circum"
        sImageName = sImagePath & "sleeveelbowcir.png"
        InsertHelpRow("Sleeve elbow circumference specifies the circumference of the sleeve around the elbow for the flared underam seam. Increasing the elbow circumference will determine how tight or loose the sleeve fits at the elbow line.  This setting is not available for all sleeves.", sBodyText)

      Case "Elbow Depth", "Sleeve Elbow Depth"
        sImageName = sImagePath & "sleeveelbowdepth.png"
        InsertHelpRow("Sleeve elbow depth specifies the location of the elbow line down from the underarm.  This setting applies to the flared underarm seam and sleeves incorporating an elbow dart.", sBodyText)
      Case "Sleeve Flare"
        sImageName = sImagePath & "sleeveflare.png"
        InsertHelpRow("Sleeve flare specifies the amount of flare added to both sides of the sleeve underarm seam when the flared sleeve is selected.", sBodyText)
      Case "Sleeve Hem Circum"
        sImageName = sImagePath & "sleevehemcir.png"
        InsertHelpRow("Sleeve hem circumference sets the finished circumference of the sleeve at the hemline.  The sleeve hem circumference may  need to be increased as the sleeve gets shorter to accommodate the bicep.", sBodyText)
      Case "Sleeve Hem Allowance"
        sImageName = sImagePath & "sleevehemwidth.png"
        InsertHelpRow("Sleeve Hem Allowance specifies the width of the hemline for sleeves.  The seam allowances must be set higher than 0 for the sleeve hem allowance to be visible.", sBodyText)
      Case "Sleeve Length"
        ' sleevelength.png is also used by Sleeve Length Settings, so both pages show the same
        ' picture.
        sImageName = sImagePath & "sleevelength.png"
        InsertHelpRow("Sleeve length specifies the under arm sleeve length as measured from underarm seam to the sleeve hemline.  The sleeve length is not shortened when cuffs are selected.  Reduce the sleeve length the desired amount depending on the amount of blousing desired.", sBodyText)
      Case "Sleeve Pleat Width"
        sImageName = sImagePath & "sleevepleatwidth.png"
        InsertHelpRow("Sleeve pleat width specifies the width of the sleeve pleat the flange sleeves.", sBodyText)
      Case "Sleeve Point Depth"
        sImageName = sImagePath & "sleevepointdepth.png"
        InsertHelpRow("Sleeve point depth specifies the distance the back pointed sleeve hem shape is drawn down from the sleeve hemline.", sBodyText)
      Case "Tummy Adjustment"
        sImageName = sImagePath & "tummyadj.png"
        InsertHelpRow("The tummy adjustment changes the front pattern to accommodate a protruding belly.  This adjustment will be initially applied when the waist circumference is larger than the chest circumference.  The tummy adjustment setting can be set to zero if you do not wish to apply the adjustment.  The tummy adjustment rotates the front armscye at sideseam and the front sideseam at the hemline.  The Center Front Extension setting can be used in conjunction with the tummy adjustment to provide additional length over the belly.  The tummy adjustment setting can be set in Defaults once the fit garment has been perfected.", sBodyText)

      Case "Torso Darts"
        sImageName = sImagePath & "Torsodarts.png"
        InsertHelpRow("Torso darts specifies the number of front and back torso darts for blouses, jackets, sheaths, and drop length dresses.  Please note, princess seams are also considered darts.  Ease can be added and the garment appearance changed by drafting multiple torso darts and sewing fewer darts than drafted.", sBodyText)
      Case "Vertical Stretch"
        sImageName = sImagePath & "verticalstretch.png"
        InsertHelpRow("Vertical stretch specifies the percentage to shrink the patterns in the vertical direction to accommodate a stretch knit.  A stretch gauge has been provided so that you may determine they amount of stretch in your fabrics.", sBodyText)
      Case "Upper Back Dart"
        sImageName = sImagePath & "upperbackdart.png"
        InsertHelpRow("Upper back dart specifies the default upper back dart style as shoulder, armscye, neckline, or center back darts.", sBodyText)

      Case "Waistline Width"
        sImageName = sImagePath & "waistbandwidth.png"
        InsertHelpRow("Waistline width specifies the finished width of the waistband or elastic casing.  The waistband or elastic casing will be drawn to twice the amount specified so that the waistband or elastic casing can be turned and stitched.", sBodyText)
      Case "Waist Darts"
        sImageName = sImagePath & "waistdarts.png"
        InsertHelpRow("Waist darts specifies the number of front and back waistline darts for skirts, pants, and dresses with waistline seams.  Ease can be added and the garment appearance changed by drafting multiple waist darts and sewing fewer darts than drafted.", sBodyText)
      Case "Waist Ease"
        sImageName = sImagePath & "waistease.png"
        InsertHelpRow("Waist ease specifies the amount to add to the waist circumference.  The amount of ease added determines if a garment fits tight or loose around the natural waist.", sBodyText)
        InsertHelpNoteHTML("See the article on <span class=""txt-dkbluebold"">UNDERSTANDING EASE</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
      Case "Wild Cut"
        sImageName = sImagePath & "wildcut.png"
        InsertHelpRow("The Wild Cut increases the back crotch length upward about " & SetUnitTextPositions("1", "2.5") & " and at an slight angle.  The side seam is also straightened.  The Wild Cut ""removes"" a dart at the center back seam and is useful for the sway back figure.  It also adds length to the back crotch curve without increasing the width across the thigh area.", sBodyText)
      Case "Yoke Depth"
        sImageName = sImagePath & "yokedepth.png"
        InsertHelpRow("Front and back yoke depth specifies the yoke depth measured down from the center back at neck for upper body garments and front and back yoke depth measured from center front or center back at waist for yoked skirts and pants.", sBodyText)
      Case "Zipper Type"
        sImageName = sImagePath & "zippertype.png"
        InsertHelpRow("Select the type of zipper you wish to insert in your garment.  You can select from Centered, Lapped, Invisible, and Separating.  The guide sheet will provide detailed instructions on how to insert the selected zipper type.", sBodyText)


      ' Each length Settings branch reuses an image shown elsewhere (hemlength.png,
      ' inseamlength.png or sleevelength.png). Each matching Options branch sets sImageName to
      ' String.Empty.
      Case "Blouse Length Settings"
        sImageName = sImagePath & "hemlength.png"
        InsertHelpRow("Blouse length settings set the length of blouses measured from the center back at neck to the hemline at the corresponding location.", sBodyText)
      Case "Blouse Length Options"
        ' String.Empty is the value the check after End Select skips, so the Options pages end
        ' with text only and no divider.
        sImageName = String.Empty
        InsertHelpRow("Blouse length options specifies the default length for blouses.", sBodyText)

      Case "Sheath Length Settings"
        sImageName = sImagePath & "hemlength.png"
        InsertHelpRow("Sheath length settings set the length of jackets, and sheaths measured from the center back at neck to the hemline at the corresponding location.", sBodyText)
      Case "Sheath Length Options"
        sImageName = String.Empty
        InsertHelpRow("Sheath length options specifies the default length for jackets, and sheaths.", sBodyText)

      Case "Pant Length Settings"
        sImageName = sImagePath & "inseamlength.png"
        InsertHelpRow("The inseam length setting specifies the length of the pants inseam as measured from the crotch point down to the hemline.  The hem circumference setting specifies the finished circumference of the pant legs at the corresponding inseam length.", sBodyText)

      Case "Pant Length Options"
        sImageName = String.Empty
        InsertHelpRow("Pant length options specifies the default inseam length for pants and jumpsuits.", sBodyText)

      Case "Skirt Length Settings"
        sImageName = sImagePath & "hemlength.png"
        InsertHelpRow("Skirt length settings set the length of skirts and dresses measured from the center back at waist to the hemline at the corresponding locaton.", sBodyText)

      Case "Skirt Length Options"
        sImageName = String.Empty
        InsertHelpRow("Skirt length options sets the length of dresses and skirts measured from the waistline to the hemline.", sBodyText)


      Case "Sleeve Length Settings"
        sImageName = sImagePath & "sleevelength.png"
        InsertHelpRow("Sleeve length setttings specifies the under arm sleeve length as measured from underarm point to the sleeve hemline and sets the finished circumference of the sleeve at the hemline.  The sleeve hem circumference may  need to be increased as the sleeve gets shorter to accommodate the bicep.  The sleeve length is not reduced when cuffs are selected.  Reduce the sleeve based on the amount of blousing desired.", sBodyText)

      Case "Sleeve Length Options"
        sImageName = String.Empty
        InsertHelpRow("Sleeve default options specifies the default sleeve length and sleeve hem circumference at the default sleeve length.", sBodyText)

      Case "Dart Width"
        sImageName = sImagePath & ".png"
        InsertHelpRow("Sets the width of waist darts.", sBodyText)

      Case "Strap Offset"
        sImageName = sImagePath & ".png"
        InsertHelpRow("Moves the front or back strap placement to the left or right of the bra bust point on the full cup and strap tab styles only.", sBodyText)

      Case "Bra Strap Offset"
        ' The bra branches and Strap Width read gsSystemPath at call time and look in
        ' \Drawings\Settings instead of sImagePath. A change to gsSystemPath after the module is
        ' first used therefore affects these paths but not sImagePath.
        sImageName = gsSystemPath & "\Drawings\Settings\BraStrapOffset.png"
        InsertHelpRow("Moves the front or back strap placement to the left or right of the bra bust point on the full cup and strap tab styles only.", sBodyText)

      Case "Bra Cup Shape"
        sImageName = gsSystemPath & "\Drawings\Settings\BraCupShape.png"
        InsertHelpRow("Sets the desired shape of the upper and lower bra cups.  We recommend that you first sew a test bra using the Roundest bra cup shape.  The bra cup shapes can be used to create a minimizer or padded style, as desired.", sBodyText)
      Case "Bra Upper Cup Height"
        sImageName = gsSystemPath & "\Drawings\Settings\BraUpperCupHeight.png"
        InsertHelpRow("Sets the height of the upper bra cup seam ABOVE the bustline.", sBodyText)
      Case "Bra Underarm Height"
        sImageName = gsSystemPath & "\Drawings\Settings\BraUnderarmHeight.png"
        InsertHelpRow("Specifies the height added to the underarm point on full band and partial band bras.", sBodyText)
      Case "Bra Center Piece Height"
        sImageName = gsSystemPath & "\Drawings\Settings\BraCFHeight.png"
        InsertHelpRow("Sets the height of the bra center piece ABOVE the bustline.  The total height of the bra center piece will be determined by the curve required to shape the bra center piece to the lower bra cup.", sBodyText)
      Case "Bra Center Piece Width"
        sImageName = gsSystemPath & "\Drawings\Settings\BraCFWidth.png"
        InsertHelpRow("Sets the width of the bra center piece.", sBodyText)
      Case "Bra Center Back Height"
        sImageName = gsSystemPath & "\Drawings\Settings\BraCBHeight.png"
        InsertHelpRow("Sets the height of the bra back at center back.", sBodyText)
      Case "Bra Lower Band Width"
        sImageName = gsSystemPath & "\Drawings\Settings\BraLowerBandWidth.png"
        InsertHelpRow("Sets the finished width of the lower bra band on the full band bra styles only.", sBodyText)
      Case "Strap Width"
        sImageName = gsSystemPath & "\Drawings\Settings\StrapWidth.png"
        InsertHelpRow("Sets the width of the straight and shaped straps for bras, body shapers, teddies, and swimwear.", sBodyText)

      ' Both labels reach the longest branch. It sets no image at first and adds four paragraphs
      ' and a measuring list. Then each fabric type gets an H2 section with its own bullet list,
      ' and only after all of them does it place seven images.
      Case "Stretch Type", "Bra Stretch Type"
        InsertHelpRow("Garments made from moderate, stretch, and super stretch fabrics are usually made smaller than the body measurements.  The inherent stretch of the fabric is used to achieve the desired fit. The stretch type setting reduces the circumference of the garment based on the type of knit selected.", sBodyText)
        InsertHelpRow("Stretch Type is found only in the Men's, Children's, Knits, and Bodywear Libraries.  Stretch Type is not available in the Women's Daywear Library.", sBodyText)
        InsertHelpRow("We HIGHLY recommend that you sew a fitting garment from each of the types of stretch fabric you plan to use. Stretch and recovery roperties vary drastically from knit to knit. For tops, be certain that the garment can be pulled over your head when no closure is elected. For skirts and pants, be certain that the garment waistline can be pulled over your hips.", sBodyText)
        InsertHelpRow("To determine the stretch type for your fabric, follow the directions below.", sBodyText)
        ' The measuring steps cycle the arrow color: GetArrowColor, then literal green, gold and
        ' gray, then GetArrowColor again for the last step.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Fold your fabric a few inches below the cut edge.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Place a straight pin a few inches in from the selvage.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Place a straight pin 5 inches (13 cm) away from the first pin.", sBodyText)
        AppendBulletItemHTMLArrow("gold", "Hold the fabric against a ruler with the first straight pin at 0.", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Stretch the fabric within the pinned area along the ruler.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Note the distance the pinned area stretches and compare to the knit types that follow.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Every fabric section has the same shape: InsertHelpH2, CreateBulletListRowHTML, bullets,
        ' EndBulletListRowHTML. A new section needs all four calls to keep the table rows paired.
        InsertHelpH2("Stretch Wovens", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stretch wovens are created by adding spandex to woven fabrics.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stretch wovens may require some garment ease to allow for movement when the garment is worn.", sBodyText)
        AppendBulletItemHTMLArrow("green", "5 inches (12.5 cm) stretches to 6 inches or less (15 cm)", sBodyText)
        AppendBulletItemHTMLArrow("gold", "Less than 18% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Circumference reduced by 1%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("Stable Knits", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stable knits have very little stretch.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stable knits require some garment ease to allow for movement when the garment is worn.", sBodyText)
        AppendBulletItemHTMLArrow("green", "5 inches (12.5 cm) stretches to 6.25 inches (15.5 cm)", sBodyText)
        AppendBulletItemHTMLArrow("gold", "18% to 25% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Circumference reduced by 2%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("Moderate Stretch Knits", sBodyText)
        ' This section and the next have four bullets, so their colors stop at gold. The others
        ' reach gray, and the 4-Way section wraps back to GetArrowColor.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Moderate knit examples include t-shirt, interlock, and jersey.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "5 inches (12.5 cm) stretches to 7.25 inches (18 cm)", sBodyText)
        AppendBulletItemHTMLArrow("green", "26% to 50% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gold", "Circumference reduced by 4%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("Stretchy Knits", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Stretch knit examples include t-shirt, stretch terry, and velour.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "5 inches (12.5 cm) stretches to 8.75 inches (22 cm)", sBodyText)
        AppendBulletItemHTMLArrow("green", "51% to 75% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gold", "Circumference reduced by 6%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("Super Stretchy Knits", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Super stretch knits have excellent stretch and recovery properties.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Super stretch knits are used in leotards, bodysuits, and swimwear.", sBodyText)
        AppendBulletItemHTMLArrow("green", "5 inches (12.5 cm) stretches to 10 inches (25 cm)", sBodyText)
        AppendBulletItemHTMLArrow("gold", "76% to 100% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Circumference reduced by 15%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("Rib Knits", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Rib knits are very stretchy fabrics most commonly used for collars, cuffs, and waistbands.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "5 inches (12.5 cm) stretches 10 or more inches (25 cm)", sBodyText)
        AppendBulletItemHTMLArrow("green", "Over 100% stretch", sBodyText)
        AppendBulletItemHTMLArrow("gold", "Circumference reduced by 20%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpH2("4-Way Stretch Knits", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Four-way stretch knits stretch in both the horizontal and vertical directions.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Four-way stretch knits return to their original measurement when released.", sBodyText)
        AppendBulletItemHTMLArrow("green", "5 inches (12.5 cm) stretches to 10 or more inches (25 cm)", sBodyText)
        AppendBulletItemHTMLArrow("gold", "100% stretch in both directions", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Circumference reduced by 10%", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Length reduced by 15%", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Stretch1 through Stretch6 are placed at once, one row each, after all fabric sections.
        ' Stretch7 is left in sImageName and placed by the check after End Select, so the seven
        ' images appear in number order.
        sImageName = sImagePath & "Stretch1.png"
        ' Each of these checks passes because the name was just built from sImagePath.
        ' PlaceSettingImageBelow then skips any file that does not exist.
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch2.png"
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch3.png"
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch4.png"
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch5.png"
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch6.png"
        If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
        sImageName = sImagePath & "Stretch7.png"

      ' Any name without a matching Case, including an empty string, lands here. The page then has
      ' no image and only a prompt row under the H1 made from that name.
      Case Else
        sImageName = String.Empty
        InsertHelpRow("Select a setting to view settings description.", sBodyText)
    End Select
    ' Shared final step for all branches. sImageName holds the last image the branch chose, and
    ' String.Empty skips the row. It runs after the branch's text, so this image always sits below
    ' everything the branch added.
    If sImageName <> String.Empty Then PlaceSettingImageBelow(sImageName)
  End Sub
  ''' <summary>
  ''' Adds one table row holding the image at sImageName. The row goes to the module-level
  ''' sBodyText, not to any ByRef text, and nothing is added when the file is missing. Images up to
  ''' 900 pixels wide keep their natural size; wider ones are scaled down in proportion.
  ''' </summary>
  Friend Sub PlaceSettingImageBelow(ByVal sImageName As String)
    ' Divisor for both dimensions. Its default of 1 leaves images of 900 pixels or less unscaled.
    Dim iImageRatio As Double = 1

    ' A missing file, a folder path or an empty path fails this test, so neither the row nor its
    ' divider is added.
    If File.Exists(sImageName) Then
      ' The Bitmap is loaded only to read its pixel size and is disposed at End Using, which
      ' releases the file. A file that is not a readable image makes the constructor throw, and
      ' nothing here catches it.
      Using bmp As Bitmap = New Bitmap(sImageName)
      sBodyText = sBodyText & "<tr>" & vbCrLf
      ' The ratio equals width divided by 900 once the width passes 900. A 1800 by 1200 image
      ' gives ((1800 - 900) / 900) + 1 = 2, so it is written as 900 by 600. A 1350 by 1000 image
      ' gives 1.5, and after CInt rounds 666.67 it is written as 900 by 667.
      If bmp.Width > 900 Then iImageRatio = ((bmp.Width - 900) / 900) + 1
      ' The cell spans three columns, matching sColSpan used by the bullet list rows. A green
      ' divider comes first, so each image is separated from the text above it.
      sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
      sBodyText = sBodyText & gsGreenDivider & vbCrLf
      ' The src attribute is the full local file path from sImageName. The page refers to the
      ' image where it lies on disk rather than to a copy next to the help file.
      sBodyText = sBodyText & "<div>" & "<img src=""" & sImageName & """class=""center"""
      ' Width and height are divided by the same ratio, which keeps the aspect ratio. CInt rounds
      ' to the nearest whole pixel, sending halves to the even number.
      sBodyText = sBodyText & "alt="""" " & "width=" & """" & CInt(bmp.Width / iImageRatio) & """ " & "height=" & """" & CInt(bmp.Height / iImageRatio)
      ' Closes the height attribute's quote, the img tag and the div. The cell and row are closed
      ' next, and these closings must stay in step with the openings above or the table markup no
      ' longer nests.
      sBodyText = sBodyText & """ />" & "</div>" & vbCrLf
      sBodyText = sBodyText & "</td>" & vbCrLf
      sBodyText = sBodyText & "</tr>" & vbCrLf
      End Using
    End If
  End Sub
End Module
