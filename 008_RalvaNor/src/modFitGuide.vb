''' <summary>
''' Builds the help article on drafting, sewing and checking fit garments. There is one Friend sub
''' for each of five variants, and each writes headings, paragraphs, notes, bullet lists and
''' captioned screenshots into an HTML string the caller supplies. Every sub takes that string ByRef
''' and passes it, in reading order, to helpers in modHelpHTML and modHTML; the sub never edits the
''' string itself, so all content reaches it through those calls. Screenshots come either from one
''' shared folder under gsSystemPath or from a per-variant subfolder, which each sub selects at its
''' start in the shared field sImageSubPath. Each bullet list is opened, filled and closed before
''' the next block begins.
''' </summary>
Module modFitGuide
   ''' <summary>
   ''' Root folder for every screenshot in these articles. A ReadOnly module field is assigned only
   ''' by its initializer, so this path is built from gsSystemPath once, when the module is first
   ''' initialized, and a later change to gsSystemPath is not picked up. The trailing backslash lets
   ''' file names and variant folder names be appended directly. For example, gsSystemPath "C:\App"
   ''' gives "C:\App\Help\Images\Articles\DraftFitGarments\". Images shared by all variants, such as
   ''' the save toolbar and the classic interface screenshot, are joined to this path rather than to
   ''' sImageSubPath.
   ''' </summary>
   Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Articles\DraftFitGarments\"
   ''' <summary>
   ''' Column span passed as text to every CreateBulletListRowHTML call in all five articles.
   ''' Because every bullet block reads this one value, changing it changes the span of every bullet
   ''' row at once; no block uses a span of its own.
   ''' </summary>
   Private ReadOnly sColSpan As String = "3"
   ''' <summary>
   ''' Full path of the image about to be placed. It is reassigned just before each
   ''' PlaceArticleImageBelow call and read only by that call, so the value it holds between images
   ''' means nothing and nothing else depends on it.
   ''' </summary>
   Private sImageName As String
   ''' <summary>
   ''' Per-variant image folder. Each article sub reassigns it at its start to sImagePath plus the
   ''' variant's folder name and a trailing backslash. All five subs share this one field, so an
   ''' image built from it before that reassignment would resolve into the folder of whichever
   ''' article last ran.
   ''' </summary>
   Private sImageSubPath As String

#Region " PMB Fit Garments Article "

   ' ******************************************************************
   ' set the paths to the appropriate patterns images.
   '
   Friend Sub PMBFitGarmentsArticle(ByRef sBodyText As String)

      ' This assignment must come before any path is built from sImageSubPath, because the field
      ' still holds whatever the previous article left there. With gsSystemPath "C:\App" it
      ' becomes "C:\App\Help\Images\Articles\DraftFitGarments\PMB\", so FitGarments.png below
      ' resolves to "...\PMB\FitGarments.png". The sub has no branches, so both the content and
      ' its order are fixed by the sequence of calls that follows. This article covers two
      ' garments, a fitting dress and fitting pants.
      sImageSubPath = sImagePath & "PMB\"

      ' chapter heading
      '
      modHelpHTML.InsertHelpH1("Drafting the Fit Garments", sBodyText)

      ' article heading
      '
      modHelpHTML.InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this chapter.", sBodyText)
      ' The two intro rows and the three notes below all come before the first image, so the
      ' requirements and warnings are the first things read after the chapter heading.
      modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)

      ' Inline markup in these strings relies on VB literal escaping: each doubled quote inside
      ' the literal becomes one quote mark in the output, so class=""txt-dkbluebold"" produces
      ' class="txt-dkbluebold". Any quote added to this text must be doubled the same way, or the
      ' literal ends early and the line no longer compiles.
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
      ' This note repeats the tight-fit warning given again in the closing Evaluate the Fit list,
      ' where it appears without the contact line. If the rule changes, both places in this
      ' article, and the same pair in the other four articles, need the same edit.
      modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

      ' fit garments image
      '
      sImageName = sImageSubPath & "FitGarments.png"
      ' Every image in the article is placed as a pair of calls: PlaceArticleImageBelow with
      ' sBodyText, the file path and a caption, then InsertHelpImageDivider. The caption is the
      ' third argument and is free text, not derived from the file name, so renaming an image file
      ' does not change what the reader sees beneath it.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Headings nest in two levels: H2 marks each stage the user works through, and H3 marks the
      ' save-and-print step inside a garment's drafting stage.
      modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

      ' Bullet blocks follow one pattern: open the row with sColSpan, add items, then close with
      ' EndBulletListRowHTML before any heading, image or new block. Each item reads
      ' modHTML.GetArrowColor when its call is made, so the arrow colour is whatever that member
      ' yields at that moment, not a value fixed in this module.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Take the required body measurements.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the articles on the <span class=""txt-dkbluebold"">HELP screen GET FIT</span> tab.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter and save the required measurements.", sBodyText)
      ' This item asks for the Dart Point measurements for the dress only. The same two values are
      ' asked for again further down, on the DART SETTINGS tab, so both items must stay consistent
      ' if the measurement names change.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting dress, choose the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab, take and enter the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press <span class=""txt-dkbluebold"">DONE</span> on the toolbar to return to the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' measurements image
      '
      sImageName = sImagePath & "PMBMeasures.png"
      ' PMBMeasures.png is joined to sImagePath, not sImageSubPath, so it lives in the shared root
      ' folder beside the PMT, PMC and PMK measurement images, for example
      ' "...\DraftFitGarments\PMBMeasures.png".
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' measurements image
      '
      sImageName = sImageSubPath & "DressDartPtSettings.png"
      ' DressDartPtSettings.png is taken from the PMB subfolder. The PMK and PMV articles load a
      ' file with the same name from their own subfolders, so each of those three folders needs
      ' its own copy.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Dress Dart Point Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' interface style
      '
      modHelpHTML.InsertHelpH2("Interface Style", sBodyText)

      ' In this article the interface-style step gets its own H2 heading and a one-item bullet
      ' block. In the PMT, PMC, PMK and PMV articles the same item sits under the first drafting
      ' heading instead.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' the Home screen top toolbar show interface mode 
      '
      sImageName = sImagePath & "InterfaceClassic.png"
      ' InterfaceClassic.png comes from the shared root folder, as do SaveToolbar.png and
      ' PrintSaveNext.png later on. Every variant therefore shows the same screenshot for these
      ' steps, and replacing one file changes all five articles.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHelpHTML.InsertHelpH2("Draft the Fitting Dress", sBodyText)

      ' The dress setup items name exact on-screen option values: Shoulder dart for Back Darts,
      ' and two Front and two Back Waist Darts. They are plain text, and nothing in this module
      ' checks them against the program's actual options.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Dress on the Fit Garments screen.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Set Back Darts to Shoulder dart.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Set the number of Front and Back Waist Darts to 2.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Select Fitting Dress
      '
      sImageName = sImageSubPath & "DressStyle.png"
      ' DressStyle.png is loaded from the PMB subfolder and captioned as the dress style options.
      ' It is placed after the setup list so the reader sees those settings right after reading
      ' them.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Dress Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The lead-in sentence and the ease values go into two separate bullet blocks, so the values
      ' form their own list directly under the sentence instead of continuing the same list.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Each ease gives a first figure and a centimetre figure. The centimetre figure is the first
      ' figure times 2.54, rounded to one decimal: 2.5 × 2.54 = 6.35 → 6.4 cm, and 0.75 × 2.54 =
      ' 1.905 → 1.9 cm. Changing either figure means recomputing the other by hand, because both
      ' are literal text.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' EaseSettings.png from the PMB folder appears here for the dress and again in the pants
      ' section with a different caption. Both places load the same file, so a new screenshot for
      ' one garment changes what the other shows.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Dress Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' This item points back to the Dart Point measurements entered on the OPTIONAL DATA tab
      ' earlier. Keep it after the ease screenshot and before DressDartSettings.png so the
      ' instruction and its screenshot stay adjacent.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">DART SETTINGS</span> tab, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fitting Dress Dart Setting
      '
      sImageName = sImageSubPath & "DressDartSettings.png"
      ' DressDartSettings.png comes from the PMB subfolder. The PMK and PMV articles reuse the
      ' same file name from their own folders under other captions.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Dress Fit Garment Dart Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Using H3 rather than H2 keeps save-and-print as a sub-step of the dress section. The pants
      ' section below repeats the same five items word for word, so wording changes must be made
      ' in both places.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Dress", sBodyText)

      ' These five items are identical in each garment's save-and-print block across all five
      ' articles, apart from two PMK and PMV top sections whose second and fourth items are worded
      ' slightly differently.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' SaveToolbar.png is the first of two toolbar images from the shared root folder for the
      ' dress. The pants section shows only this one and omits PrintSaveNext.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "PrintSaveNext.png"
      ' PrintSaveNext.png shows the print choice named in the list above. It is joined to
      ' sImagePath, so all variants share the same file.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenDress.png"
      ' PrintScreenDress.png is the one print-screen image specific to the dress, taken from the
      ' PMB subfolder. The pants section uses PrintScreenPants.png instead.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Dress Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft pants
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Pants", sBodyText)

      ' The pants section repeats the dress section's structure: choose, style image, ease
      ' lead-in, ease list, ease image, then save and print. It has no dart settings step.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "PantsStyle.png"
      ' PantsStyle.png is loaded from the PMB subfolder. Every variant has a file of this name in
      ' its own folder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The lead-in says "default ease shown below", unlike the dress's "default ease settings:".
      ' The ease values themselves follow in a separate block, as in the dress section.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The pants ease list swaps chest ease for crotch ease. Using the same 2.54 factor, 0.5 ×
      ' 2.54 = 1.27 → 1.3 cm, and the waist and hip figures match the dress list.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' This is the second use of EaseSettings.png in this article, after the dress. The caption
      ' is the only thing that marks it as the pants screenshot.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' In the pants save-and-print block, only SaveToolbar.png and the pants print screen follow
      ' the list; PrintSaveNext.png is not shown again.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Pants", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' SaveToolbar.png is repeated here from the shared root folder, so the pants section can be
      ' read on its own without the dress section.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenPants.png"
      ' PrintScreenPants.png comes from the PMB subfolder and closes the pants drafting stage.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The sewing and fit-checking stages are written once for both garments, after all drafting
      ' sections. Each bullet below therefore names the garment it applies to.
      modHelpHTML.InsertHelpH2("Sew the Fit Garments", sBodyText)

      ' The fabric rule is two items: woven fabric, then no prints. The second item is nothing but
      ' bold markup, so it renders as a standalone emphasised line.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' fabrics image
      '
      sImageName = sImageSubPath & "Fabrics.png"
      ' Fabrics.png is taken from the PMB subfolder. Each variant keeps its own copy, even though
      ' the caption is the same in all five articles.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Marking instructions differ by garment. The dress marks the bust point as well as the
      ' levels, while the pants mark waist, hip, crotch and knee. The FitGarmentMarkings.png
      ' screenshot that follows illustrates these levels.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting dress, mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting pants, mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentMarkings.png has the same caption in every article but is loaded from each
      ' variant's own subfolder.
      sImageName = sImageSubPath & "FitGarmentMarkings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' These items state which edges the drafted patterns leave without seam allowance. They
      ' describe the drafting output and must be updated if the drafting rules change.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The dress patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The pants patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)


      ' FitGarmentSeams.png follows the seam-allowance list. Its caption, Seams and Hem, is shared
      ' across all variants.
      sImageName = sImageSubPath & "FitGarmentSeams.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Required construction steps come as pairs: zipper plus both sleeves for the dress, then
      ' zipper plus waistband for the pants. Each is followed by its trim-and-clip step.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting dress, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam and you <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting pants, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam and you <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)


      ' sewing
      '
      sImageName = sImageSubPath & "FitGarmentSew.png"
      ' FitGarmentSew.png closes the sewing stage. Its caption lists sleeves, zippers and
      ' waistband, matching the construction items above.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves, Zippers, and Waistband")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The closing stage has no image. The article ends with the bullet block below, and the sub
      ' returns right after it is closed.
      modHelpHTML.InsertHelpH2("Evaluate the Fit", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The last item repeats the third opening note without its contact line. The second item
      ' tells the user to change measurements and make another garment, rather than to contact
      ' anyone first.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Try on your fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

   End Sub

#End Region

#Region " PMT Fit Garments Article "

   ' ******************************************************************
   ' set the paths to the appropriate patterns images.
   '
   Friend Sub PMTFitGarmentsArticle(ByRef sBodyText As String)

      ' This article follows the same stage order as the PMB one but with the PMT folder. It
      ' drafts a fitting shirt instead of a dress, has no dart-point measurement step, and adds a
      ' third garment, a fitting leotard, with its own draft and save sections. The subfolder must
      ' be set here before any image, because a preceding call to another article sub would leave
      ' sImageSubPath pointing at that variant's folder.
      sImageSubPath = sImagePath & "PMT\"

      ' chapter heading
      '
      modHelpHTML.InsertHelpH1("Drafting the Fit Garments", sBodyText)

      ' article heading
      '
      modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
      ' The row above says "this article" where the other four subs say "this chapter"; the rest
      ' of the intro and all three notes match those subs.
      modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)

      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

      ' fit garments image
      '
      sImageName = sImageSubPath & "FitGarments.png"
      ' FitGarments.png comes from the PMT subfolder, so it shows the garments this variant drafts
      ' rather than the PMB dress.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

      ' The measurement list here has three items. It drops PMB's first item about taking
      ' measurements and its dress-only dart point item.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the articles on the <span class=""txt-dkbluebold"">HELP screen GET FIT</span> tab.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter and save the required measurements.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' measurements image
      '
      sImageName = sImagePath & "PMTMeasures.png"
      ' PMTMeasures.png sits in the shared root folder, like PMBMeasures.png, not in the PMT
      ' subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' There is no separate Interface Style heading here. The interface-style item and its
      ' screenshot are the first content under the shirt's drafting heading.
      modHelpHTML.InsertHelpH2("Draft the Fitting Shirt", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' the Home screen top toolbar show interface mode 
      '
      sImageName = sImagePath & "InterfaceClassic.png"
      ' The same root-folder InterfaceClassic.png as in every other article.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The shirt setup block has only two items. There are no dart choices to set, unlike the PMB
      ' dress.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Shirt on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' default settings
      '
      sImageName = sImageSubPath & "TopStyle.png"
      ' TopStyle.png is loaded from the PMT subfolder. The PMC, PMK and PMV articles load a file
      ' of the same name from their own folders.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Shirt Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The shirt's ease values match the PMB dress: chest and hip 2.5 → 6.4 cm, waist 0.75 → 1.9
      ' cm, each centimetre figure being the first figure times 2.54, rounded.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' First of three uses of EaseSettings.png in this article: shirt, pants and leotard all load
      ' the same PMT file under different captions.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Shirt Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The shirt's save-and-print block is followed by both toolbar images, unlike the pants and
      ' leotard blocks, which show only the save toolbar.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Shirt", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png, shared by every variant and every garment.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "PrintSaveNext.png"
      ' Root-folder PrintSaveNext.png, shown only after the first garment's save-and-print block
      ' in this article.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenTop.png"
      ' PrintScreenTop.png is loaded from the PMT subfolder, though the caption calls it the shirt
      ' print screen. The file name is shared with the PMC, PMK and PMV tops.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Shirt Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft pants
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Pants", sBodyText)

      ' The pants section is the same as in PMB apart from the image folder: same items, same ease
      ' figures and the same image file names.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "PantsStyle.png"
      ' PantsStyle.png from the PMT subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Waist 0.75 → 1.9 cm, hip 2.5 → 6.4 cm and crotch 0.5 → 1.3 cm, all at 2.54 per unit and
      ' rounded to one decimal.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Second use of EaseSettings.png in this article; the caption alone marks it as the pants
      ' screenshot.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The pants save-and-print items match the shirt's word for word.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Pants", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png again; PrintSaveNext.png is not repeated for the pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenPants.png"
      ' PrintScreenPants.png from the PMT subfolder closes the pants stage.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft leotard
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Leotard", sBodyText)

      ' The leotard section is unique to this article and the PMV one. It follows the same choose,
      ' style, ease and save pattern as the other garments.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Leotard on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "LeotardStyle.png"
      ' LeotardStyle.png has a generic caption, Fit Garment Style Options, unlike the
      ' garment-specific captions used for the shirt and pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Leotard ease figures differ from the shirt's: 2 × 2.54 = 5.08 → 5.1 cm for chest and hip,
      ' and 1 × 2.54 = 2.54 → 2.5 cm for waist.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Third use of the same PMT EaseSettings.png, here under the plain caption Ease Settings.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The leotard's save-and-print block carries the same five items as the other garments.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Leotard", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png, shown once more for the leotard.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenLeotard.png"
      ' PrintScreenLeotard.png from the PMT subfolder. The PMV article loads a file of the same
      ' name from its own folder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Leotard Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Sewing guidance again covers every garment in one stage. The lists below name shirt, pants
      ' and leotard where their steps differ.
      modHelpHTML.InsertHelpH2("Sew the Fit Garments", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' fabrics image
      '
      sImageName = sImageSubPath & "Fabrics.png"
      ' Fabrics.png from the PMT subfolder, with the same caption as in the other variants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The shirt marking item omits the bust point that the PMB dress marking item includes.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting shirt, mark the chest, waist, hip, and biceps level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting pants, mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentMarkings.png from the PMT subfolder.
      sImageName = sImageSubPath & "FitGarmentMarkings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' This list has four items because it adds the leotard's cut edges to those of the shirt and
      ' pants.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The shirt patterns DO NOT draft with seam allowances at the neck edge, top hem, or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The pants patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The leotard patterns DO NOT draft with seam allowances at the neck edge or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentSeams.png from the PMT subfolder.
      sImageName = sImageSubPath & "FitGarmentSeams.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The shirt and leotard share one requirement item, zipper plus both sleeves. The pants keep
      ' their own item, and the leotard gets an extra elastic step at the end.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting shirt and fitting leotard, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam and you <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting pants, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam and you <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the pants crotch seam.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting leotard, attach elastic to the leg openings.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' sewing
      '
      sImageName = sImageSubPath & "FitGarmentSew.png"
      ' FitGarmentSew.png from the PMT subfolder. Its caption is the same as in every variant even
      ' though this list adds a leotard step.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves, Zippers, and Waistband")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The fit-evaluation stage is identical in all five articles.
      modHelpHTML.InsertHelpH2("Evaluate the Fit", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' These items repeat the third opening note's tight-fit rule, as in the other articles.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Try on your fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

   End Sub

#End Region

#Region " PMC Fit Garments Article "

   ' ******************************************************************
   ' set the paths to the appropriate patterns images.
   '
   Friend Sub PMCFitGarmentsArticle(ByRef sBodyText As String)

      ' This article uses the PMC folder and drafts two garments, a fitting top and fitting pants.
      ' Its measurement stage is the longest of the five, adding items on standard measurement
      ' charts and an extra chart screenshot. As in every sub, the subfolder must be set before
      ' the first image path is built.
      sImageSubPath = sImagePath & "PMC\"

      ' chapter heading
      '
      modHelpHTML.InsertHelpH1("Drafting the Fit Garments", sBodyText)

      ' article heading
      '
      modHelpHTML.InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this chapter.", sBodyText)
      modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)

      ' These notes are the same three as in the other articles, apart from variant-specific
      ' wording in the intro rows.
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

      ' fit garments image
      '
      sImageName = sImageSubPath & "FitGarments.png"
      ' FitGarments.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

      ' The measurement list has five items. Two of them cover the standard-chart route, which
      ' only this article describes.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the articles on the <span class=""txt-dkbluebold"">HELP screen GET FIT</span> tab.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The contact <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      ' The chart choice depends on the larger of the chest and hip measurements. For example,
      ' with chest 24 and hip 26, the chart is picked by 26.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the child's actual measurements or choose a standard measurement chart based on the child's chest or hip measurement (whichever is larger).", sBodyText)
      ' This item tells the user to save a chart under the child's name with the actual height,
      ' and notes that measurements can be changed after the fit test.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the child's actual height and save the chart under the child's name.  Measurements can be changed after testing the fit garments.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' measurements image
      '
      sImageName = sImagePath & "PMCMeasures.png"
      ' PMCMeasures.png comes from the shared root folder, while the standard-chart screenshot
      ' that follows is loaded from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' set the standard chart image
      '
      sImageName = sImageSubPath & "PMCStandardCharts.png"
      ' PMCStandardCharts.png is the one image of this name in the module, loaded only from the
      ' PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' As in PMT, the interface-style item appears under the first drafting heading rather than
      ' under its own heading.
      modHelpHTML.InsertHelpH2("Draft the Fitting Top", sBodyText)

      ' interface style
      '
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' the Home screen top toolbar show interface mode 
      '
      sImageName = sImagePath & "InterfaceClassic.png"
      ' Root-folder InterfaceClassic.png, shared with the other variants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The top setup block has two items and no dart choices.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Top on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' default settings
      '
      sImageName = sImageSubPath & "TopStyle.png"
      ' TopStyle.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Top ease figures: chest and hip 2 → 5.1 cm, and a smaller waist of 0.5 × 2.54 = 1.27 → 1.3
      ' cm.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' EaseSettings.png from the PMC subfolder, used again for the pants with a different
      ' caption.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' This H3 reads "Fit Garment" where the other articles name the garment; its five items are
      ' the standard save-and-print list.
      modHelpHTML.InsertHelpH3("Save and Print the Fit Garment", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "PrintSaveNext.png"
      ' Root-folder PrintSaveNext.png, shown only after the top in this article.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenTop.png"
      ' PrintScreenTop.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft pants
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Pants", sBodyText)

      ' The pants section matches PMB's and PMT's, with the same items and ease figures.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "PantsStyle.png"
      ' PantsStyle.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Waist 0.75 → 1.9 cm, hip 2.5 → 6.4 cm and crotch 0.5 → 1.3 cm, the same figures as PMB and
      ' PMT. They differ from the PMK and PMV lists, which have no waist line.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 0.75 (1.9 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Second use of the PMC EaseSettings.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Same five save-and-print items as the top.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Pants", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png for the pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenPants.png"
      ' PrintScreenPants.png from the PMC subfolder closes the drafting stages.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' One sewing stage for both garments, as in the other articles.
      modHelpHTML.InsertHelpH2("Sew the Fit Garments", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' fabrics image
      '
      sImageName = sImageSubPath & "Fabrics.png"
      ' Fabrics.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The top marking item lists levels only, with no bust point, like the PMT shirt.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting top, mark the chest, waist, hip, and biceps level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting pants, mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentMarkings.png from the PMC subfolder.
      sImageName = sImageSubPath & "FitGarmentMarkings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The cut-edge items describe the top and the pants only, matching the two garments drafted
      ' here.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The top patterns DO NOT draft with seam allowances at the neck edge, top hem, or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The pants patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)


      ' FitGarmentSeams.png from the PMC subfolder.
      sImageName = sImageSubPath & "FitGarmentSeams.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Construction requirements for the top and pants, each followed by its own trim-and-clip
      ' step.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting top, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam and you <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting pants, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam and you <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the pants crotch seam.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' sewing
      '
      sImageName = sImageSubPath & "FitGarmentSew.png"
      ' FitGarmentSew.png from the PMC subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves, Zippers, and Waistband")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard closing stage, identical to the other articles.
      modHelpHTML.InsertHelpH2("Evaluate the Fit", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' These items repeat the third opening note's tight-fit rule.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Try on your fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

   End Sub

#End Region

#Region " PMK Fit Garments Article "

   ' ******************************************************************
   ' set the paths to the appropriate patterns images.
   '
   Friend Sub PMKFitGarmentsArticle(ByRef sBodyText As String)

      ' This article uses the PMK folder and drafts a fitting top and fitting pants. It adds the
      ' Dart Point measurements and an optional side bust dart, whose settings are asked for after
      ' the ease step. The subfolder must be set first, as in every sub, so the dart screenshots
      ' come from the PMK folder.
      sImageSubPath = sImagePath & "PMK\"

      ' chapter heading
      '
      modHelpHTML.InsertHelpH1("Drafting the Fit Garments", sBodyText)

      ' article heading
      '
      modHelpHTML.InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this chapter.", sBodyText)
      modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)

      ' The same three notes as the other articles.
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

      ' fit garments image
      '
      sImageName = sImageSubPath & "FitGarments.png"
      ' FitGarments.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the articles on the <span class=""txt-dkbluebold"">HELP screen GET FIT</span> tab.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter and save the required measurements.", sBodyText)
      ' Unlike PMB, this dart point item is not limited to one garment. It feeds the optional side
      ' bust dart step further down.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab, take and enter the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' measurements image
      '
      sImageName = sImagePath & "PMKMeasures.png"
      ' PMKMeasures.png from the shared root folder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' DressDartPtSettings.png is loaded from the PMK subfolder under the caption Optional Dart
      ' Settings. The PMB article uses the same file name with a dress-specific caption.
      sImageName = sImageSubPath & "DressDartPtSettings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Optional Dart Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The interface-style item again opens the top's drafting section rather than having its own
      ' heading.
      modHelpHTML.InsertHelpH2("Draft the Fitting Top", sBodyText)

      ' interface style
      '
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' the Home screen top toolbar show interface mode 
      '
      sImageName = sImagePath & "InterfaceClassic.png"
      ' Root-folder InterfaceClassic.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Top on the Fit Garments screen.", sBodyText)
      ' The side bust dart is offered as optional here. The dart setting item further down only
      ' applies when this option was chosen, and that condition lives in the text alone; the code
      ' does not branch on it.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the Side Bust dart, if desired.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' default settings
      '
      sImageName = sImageSubPath & "TopStyle.png"
      ' TopStyle.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Top ease figures: chest and hip 2 → 5.1 cm, waist 1 → 2.5 cm. These match the PMT leotard
      ' and the PMV top, not the PMC top.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' EaseSettings.png from the PMK subfolder, used again for the pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' This item is the conditional counterpart of the side bust choice above. It tells the
      ' reader to enter the two dart values on the SETTINGS tab, where PMB names a DART SETTINGS
      ' tab.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If you selected a side bust dart, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above on the <span class=""txt-dkbluebold"">SETTINGS</span> tab. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fitting Dress Dart Setting
      '
      sImageName = sImageSubPath & "DressDartSettings.png"
      ' DressDartSettings.png from the PMK subfolder, captioned Dart Point Settings.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Dart Point Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The top's save-and-print items here are worded slightly differently from the pants list
      ' below, in the second and fourth items.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Top", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose on the <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER</span> articles on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "PrintSaveNext.png"
      ' Root-folder PrintSaveNext.png, shown once in this article.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenTop.png"
      ' PrintScreenTop.png from the PMK subfolder under the generic caption Print Screen.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft pants
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Pants", sBodyText)

      ' The pants section keeps the usual choose, style, ease and save order.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "PantsStyle.png"
      ' PantsStyle.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' This pants ease list has two items, hip 2.5 → 6.4 cm and crotch 0.5 → 1.3 cm, with no
      ' waist item. The PMV list has the same shape.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Second use of the PMK EaseSettings.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard save-and-print items for the pants.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Pants", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png for the pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenPants.png"
      ' PrintScreenPants.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' One sewing stage covering both garments.
      modHelpHTML.InsertHelpH2("Sew the Fit Garments", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' fabrics image
      '
      sImageName = sImageSubPath & "Fabrics.png"
      ' Fabrics.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The top marking item includes the bust point, matching the dart point step earlier in this
      ' article.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting top, mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting pants, mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentMarkings.png from the PMK subfolder.
      sImageName = sImageSubPath & "FitGarmentMarkings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Cut-edge items for the top and pants.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The top patterns DO NOT draft with seam allowances at the neck edge, top hem, or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The pants patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)


      ' FitGarmentSeams.png from the PMK subfolder.
      sImageName = sImageSubPath & "FitGarmentSeams.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Construction requirements for the top and pants, each with its trim-and-clip step.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting top, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam and you <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting pants, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam and you <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)


      ' sewing
      '
      sImageName = sImageSubPath & "FitGarmentSew.png"
      ' FitGarmentSew.png from the PMK subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves, Zippers, and Waistband")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard closing stage.
      modHelpHTML.InsertHelpH2("Evaluate the Fit", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' These items repeat the tight-fit rule from the third opening note.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Try on your fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

   End Sub

#End Region

#Region " PMV Fit Garments Article "

   ' ******************************************************************
   ' set the paths to the appropriate patterns images.
   '
   Friend Sub PMVFitGarmentsArticle(ByRef sBodyText As String)

      ' This article uses the PMV folder and covers the most garments of the five: a top, pants, a
      ' leotard and a bra. Its measurement screenshot comes from the subfolder rather than the
      ' root. The bra section has no ease or dart step and goes straight from style to save. The
      ' subfolder must be set before the first image, as in every sub.
      sImageSubPath = sImagePath & "PMV\"

      ' chapter heading
      '
      modHelpHTML.InsertHelpH1("Drafting the Fit Garments", sBodyText)

      ' article heading
      '
      modHelpHTML.InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this chapter.", sBodyText)
      modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)

      ' The same three notes as the other articles.
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by BrivoMex support.", sBodyText)
      modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@brivomex.com</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

      ' fit garments image
      '
      sImageName = sImageSubPath & "FitGarments.png"
      ' FitGarments.png from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the articles on the <span class=""txt-dkbluebold"">HELP screen GET FIT</span> tab.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter and save the required measurements.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab, take and enter the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)
      ' This item tells the user not to enter the optional bra measurements. It is the only
      ' bra-specific measurement guidance; the bra drafting section gives no measurement steps of
      ' its own.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting bra, we recommend that you allow the program to calculate the initial set of bra measurements. <span class=""txt-dkbluebold"">DO NOT</span> enter the optional bra measurements for the fit garment.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' measurements image
      '
      sImageName = sImageSubPath & "BraMeasures.png"
      ' BraMeasures.png is joined to sImageSubPath. This is the one measurement screenshot not
      ' taken from the shared root folder, so it must exist inside the PMV folder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' measurements image
      '
      sImageName = sImageSubPath & "DressDartPtSettings.png"
      ' DressDartPtSettings.png from the PMV subfolder, captioned Optional Dart Settings as in
      ' PMK.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Optional Dart Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The top's drafting section matches PMK's, including the optional side bust dart.
      modHelpHTML.InsertHelpH2("Draft the Fitting Top", sBodyText)

      ' interface style
      '
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' the Home screen top toolbar show interface mode 
      '
      sImageName = sImagePath & "InterfaceClassic.png"
      ' Root-folder InterfaceClassic.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Top on the Fit Garments screen.", sBodyText)
      ' As in PMK, the side bust dart is optional and the later dart item depends on it only
      ' through its wording.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the Side Bust dart, if desired.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' default settings
      '
      sImageName = sImageSubPath & "TopStyle.png"
      ' TopStyle.png from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Chest and hip 2 → 5.1 cm, waist 1 → 2.5 cm, the same figures as the PMK top and the
      ' leotard below.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' EaseSettings.png from the PMV subfolder. It is loaded again for the pants and the leotard,
      ' three uses in total.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Conditional dart item, worded as in PMK.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If you selected a side bust dart, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above on the <span class=""txt-dkbluebold"">SETTINGS</span> tab. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fitting Dress Dart Setting
      '
      sImageName = sImageSubPath & "DressDartSettings.png"
      ' DressDartSettings.png from the PMV subfolder under a top-specific caption.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Top Dart Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The top's save-and-print items use the same slightly different wording as the PMK top.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Top", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose on the <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER</span> articles on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "PrintSaveNext.png"
      ' Root-folder PrintSaveNext.png, shown once in this article.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenTop.png"
      ' PrintScreenTop.png from the PMV subfolder under the generic caption.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' draft pants
      '
      modHelpHTML.InsertHelpH2("Draft the Fitting Pants", sBodyText)

      ' The pants section matches PMK's.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Pants on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "PantsStyle.png"
      ' PantsStyle.png from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Two-item pants ease, hip 2.5 → 6.4 cm and crotch 0.5 → 1.3 cm, as in PMK.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2.5 (6.4 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "crotch ease - 0.5 (1.3 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      ' select ease and dart settings
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Second use of the PMV EaseSettings.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard save-and-print items for the pants.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Pants", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png for the pants.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenPants.png"
      ' PrintScreenPants.png from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Pants Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' The leotard section matches the PMT one in items and ease figures, apart from the image
      ' folder.
      modHelpHTML.InsertHelpH2("Draft the Fitting Leotard", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Leotard on the Fit Garments screen.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "LeotardStyle.png"
      ' LeotardStyle.png from the PMV subfolder with the generic style caption.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' Leotard ease figures: chest and hip 2 × 2.54 = 5.08 → 5.1 cm, waist 1 × 2.54 = 2.54 → 2.5
      ' cm.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "chest ease - 2 (5.1 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "waist ease - 1 (2.5 cm)", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "hip ease - 2 (5.1 cm)", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Eases
      '
      sImageName = sImageSubPath & "EaseSettings.png"
      ' Third use of the PMV EaseSettings.png.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard save-and-print items for the leotard.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Leotard", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png for the leotard.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenLeotard.png"
      ' PrintScreenLeotard.png from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Leotard Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)


      ' The bra heading begins "Drafting" where the other garment headings begin "Draft". Its
      ' section is the shortest: setup items, one style image, then save and print.
      modHelpHTML.InsertHelpH2("Drafting the Fitting Bra", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Fitting Bra on the Fit Garments screen.", sBodyText)
      ' The bra setup names one exact option value, Oval, for the cup shape. Like every setup
      ' item, it is plain text that nothing here checks.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Oval for the Bra Cup Shape.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Options
      '
      sImageName = sImageSubPath & "BraStyle.png"
      ' BraStyle.png from the PMV subfolder. No ease list or ease screenshot follows it.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Bra Style Options")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard five save-and-print items for the bra.
      modHelpHTML.InsertHelpH3("Save and Print the Fitting Bra", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Print the patterns, summary, and guide sheet.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' Fit Garment Toolbar
      '
      sImageName = sImagePath & "SaveToolbar.png"
      ' Root-folder SaveToolbar.png for the bra.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Print screen
      '
      sImageName = sImageSubPath & "PrintScreenBra.png"
      ' PrintScreenBra.png from the PMV subfolder closes the last drafting stage.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fitting Bra Print Screen")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' One sewing stage covering all four garments.
      modHelpHTML.InsertHelpH2("Sew the Fit Garments", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' fabrics image
      '
      sImageName = sImageSubPath & "Fabrics.png"
      ' Two fabric images are placed one after the other with the same caption. This one is
      ' Fabrics.png; the next is BraFabrics.png. Both come from the PMV subfolder.
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' BraFabrics.png is the second fabric image, under the same caption as the first.
      sImageName = sImageSubPath & "BraFabrics.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Marking items for the top, including the bust point, and for the pants.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting top, mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "On the fitting pants, mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Use a dark marker that will be visible in a photo.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentMarkings.png from the PMV subfolder.
      sImageName = sImageSubPath & "FitGarmentMarkings.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Garments")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Cut-edge items for the top and pants.
      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The top patterns DO NOT draft with seam allowances at the neck edge, top hem, or sleeve hem. Leave as a cut edge.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The pants patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentSeams.png from the PMV subfolder.
      sImageName = sImageSubPath & "FitGarmentSeams.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")
      modHTML.InsertHelpImageDivider(sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' The top and leotard share the zipper-and-sleeves item, as the shirt and leotard do in PMT.
      ' The pants keep their own item.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting top and fitting leotard, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam and you <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the sleeve seams.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "For the fitting pants, you <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam and you <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Trim and clip the crotch seam.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

      ' FitGarmentSew.png from the PMV subfolder.
      sImageName = sImageSubPath & "FitGarmentSew.png"
      modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves, Zippers, and Waistband")
      modHTML.InsertHelpImageDivider(sBodyText)

      ' Standard closing stage. The sub returns after the block below is closed.
      modHelpHTML.InsertHelpH2("Evaluate the Fit", sBodyText)

      modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
      ' These items repeat the tight-fit rule from the third opening note.
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Try on your fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
      modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
      modHTML.EndBulletListRowHTML(sBodyText)

   End Sub

#End Region

End Module
