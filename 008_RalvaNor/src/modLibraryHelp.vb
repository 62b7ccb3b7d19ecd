''' <summary>
''' Builds the body of one library help page from a topic key by calling shared HTML helper routines
''' in a fixed order: a heading, then paragraphs, notes, bullet lists and screenshots chosen by the
''' key. GetLibraryIndexHelpItem is the single entry point. It matches the key against string Case
''' labels, several of which are aliases for the same page, and falls back to a prompt with a
''' default image when nothing matches. Text pieces travel through the ByRef sBodyText argument the
''' caller supplies, while images go to PlaceHelpImageBelow with only a path and a caption. The
''' module-level sImageName and sCaption are scratch state that lives across calls, which is why the
''' caption is cleared at the start of every call.
''' </summary>
Module modLibraryHelp

    ''' <summary>
    ''' Root folder for every screenshot. It ends with a backslash, so the relative names below join
    ''' directly: "lib\DartsTab.png" becomes gsSystemPath &amp; "\Help\Images\lib\DartsTab.png". As
    ''' a ReadOnly module field, its initializer runs once when the module is first initialized. A
    ''' later change to gsSystemPath is therefore not seen here, unlike the PDF links further down,
    ''' which read gsSystemPath at call time.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Passed unchanged to every CreateBulletListRowHTML call in this module, so every bullet list
    ''' gets the same span argument. It is held as a string, not a number, and changing it here
    ''' changes all lists at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Scratch holder for the full path of the next image. Every case assigns it immediately before
    ''' each PlaceHelpImageBelow call, so a value left over from an earlier call or an earlier case
    ''' is never the one that gets used.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Caption handed to PlaceHelpImageBelow. Because it is a module field, it keeps its value
    ''' between calls. A case that places an image without assigning it passes whatever it currently
    ''' holds. In this module that is always the empty string from the reset at the top of the
    ''' method, because no such case sets a caption earlier in the same branch.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Appends the help content for the topic named by sHelpItem to sBodyText; the caller owns that
    ''' string and receives the result back through ByRef. The key must equal a Case label as a
    ''' whole string, with case sensitivity following the project's Option Compare setting. An
    ''' unmatched key, an empty string or Nothing matches no label and reaches Case Else. Only the
    ''' first matching Case runs, so a label repeated in a later Case would never be reached.
    ''' </summary>
    Friend Sub GetLibraryIndexHelpItem(sHelpItem As String, ByRef sBodyText As String)

        ' Cleared on every call so a caption from the previous topic cannot leak into the cases
        ' that place images without setting one. Without this reset, looking up "Patterns Tab"
        ' right after "Collars Tab" would reuse the caption "Collars Tab" under the wrong picture.
        sCaption = ""

        ' The heading is emitted before the key is matched. Every call, including one with an
        ' unrecognized key that falls to Case Else, therefore starts with a heading built from the
        ' raw sHelpItem text.
        InsertHelpH1(sHelpItem, sBodyText)

        ' Dispatch on the topic key. Each Case hands its pieces to the helpers in the order
        ' written, so reordering calls inside a Case reorders that part of the page.
        ' Comma-separated labels let several keys share one page; for example, "Knit Fabrics" and
        ' "Designing for Knits" produce identical output.
        Select Case sHelpItem

            ' Overview page for the libraries as a group. It uses only paragraphs and notes, with
            ' no bullet list, followed by a single home-screen image.
            Case "Pattern Libraries"

                ' Multi-line literals are joined with & into one paragraph string. The trailing
                ' space inside each fragment is the only thing that separates words across the
                ' joins; dropping it would run two words together in the output.
                InsertHelpRow("The Cameo Pattern Libraries include Women's Day Wear, Women's Knit Wear, " &
                          "Women's Body Wear, Men's Wear, and Children's Wear.", sBodyText)

                InsertHelpRow("The Pattern Libraries for Women, Men, and Children automatically draft " &
                          "pattern components for blouses, skirts, pants, sheaths, jumpsuits, jackets, " &
                          "activewear, swimwear, lingerie, historical costumes, and foundation garments. " &
                          "Each pattern set is complete with facings, collars, pockets, sleeves, cuffs, " &
                          "and plackets as appropriate for the selected style.", sBodyText)

                ' Three notes follow in a row. Each is a separate InsertHelpNoteHTML call, so each
                ' becomes its own note piece rather than one combined note.
                InsertHelpNoteHTML("See the Cameo Help screen in each library for instructions on how to use the libraries.", sBodyText)

                InsertHelpNoteHTML("The Fit Garments module ships free with the Pattern Design module.", sBodyText)

                InsertHelpNoteHTML("All Pattern Libraries REQUIRE the Pattern Design module.", sBodyText)

                ' Home-screen pictures live under the HomeScreens subfolder of sImagePath. The
                ' topic screenshots further down come from the lib, lib\PDS, reports, sysmgr and
                ' learning\intro subfolders instead.
                sImageName = sImagePath & "HomeScreens\LibHome.png"
                sCaption = "Pattern Libraries on the Cameo Home Screen"
                ' The caption is set on the line just above, so this image does not fall back to
                ' the empty caption from the reset.
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Fit Garments page: one paragraph, one note pointing to that module's own help, and
            ' its home-screen image. It has the same shape as the per-library pages that follow.
            Case "Fit Garments"

                InsertHelpRow("The Cameo Fit Garments module drafts custom-sized " &
                          "fit garments for women, men, and children.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in the Fit Garments " &
                                "module for detailed instructions.", sBodyText)

                ' Each library page names its own home-screen file, and the rest of the path is
                ' shared through sImagePath.
                sImageName = sImagePath & "HomeScreens\FGHome.png"
                sCaption = "Cameo Fit Garments Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' The five per-library pages, Women's Day Wear through Children's Wear, repeat one
            ' shape: a description paragraph, the same help-screen note, then a single home-screen
            ' image with its own caption. The note text is duplicated in each Case, so a wording
            ' change must be repeated five times.
            Case "Women's Day Wear"

                InsertHelpRow("The Cameo Women's Day Wear Library drafts patterns for " &
                          "day, casual, formal, maternity and business wear historic " &
                          "costume, and accessories.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in each library " &
                                "for detailed instructions.", sBodyText)

                ' VELROVEXHome.png is also the image the Style Editor page uses further down, so
                ' replacing this file changes both pages.
                sImageName = sImagePath & "HomeScreens\VELROVEXHome.png"
                sCaption = "Cameo Women's Day Wear Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Same three-step shape as the Day Wear page; only the description, file name and
            ' caption differ.
            Case "Women's Knit Wear"

                InsertHelpRow("The Cameo Women's Knit Wear Library drafts patterns for " &
                          "tops, dresses, pants, skirts, and jumpsuits specifically " &
                          "created for knit fabrics.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in each library " &
                                "for detailed instructions.", sBodyText)

                sImageName = sImagePath & "HomeScreens\FENTEVEXHome.png"
                sCaption = "Cameo Women's Knit Wear Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Same shape again. The key says "Body Wear", while the paragraph is a literal chosen
            ' here and can be worded independently of the key.
            Case "Women's Body Wear"

                InsertHelpRow("The Cameo Women's Body Library drafts patterns for active " &
                          "wear, swim wear, lingerie, and foundation garments " &
                          "and accessories.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in each library " &
                                "for detailed instructions.", sBodyText)

                sImageName = sImagePath & "HomeScreens\BLBHome.png"
                sCaption = "Cameo Women's Body Wear Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Same shape as the other library pages, using the men's home-screen file.
            Case "Men's Wear"

                InsertHelpRow("The Cameo Men's Wear Library drafts patterns for day, " &
                          "casual, business, active, formal, under wear, historic " &
                          "costume, and accessories.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in each library " &
                                "for detailed instructions.", sBodyText)

                sImageName = sImagePath & "HomeScreens\CYVERAHome.png"
                sCaption = "Cameo Men's Wear Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Last of the per-library pages. Its paragraph literal is split over two fragments
            ' joined with &, like the others.
            Case "Children's Wear"

                InsertHelpRow("The Cameo Children's Wear Library drafts patterns " &
                          "for day, casual, formal, sleep, swim, and active wear, and accessories.", sBodyText)

                InsertHelpNoteHTML("See the Cameo Help screen in each library " &
                                "for detailed instructions.", sBodyText)

                sImageName = sImagePath & "HomeScreens\VELSANIAHome.png"
                sCaption = "Cameo Children's Wear Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Explains the active flag for measurement charts. A lead paragraph comes first, then
            ' one bullet list bracketed by CreateBulletListRowHTML and EndBulletListRowHTML, then
            ' two screenshots. Most later cases follow this intro, list, images order.
            Case "Active Chart"

                InsertHelpRow("To designate a chart as active or inactive check or uncheck " &
                              "the Chart Is Active box on the Measurements screen.", sBodyText)

                ' Opens a bullet list. Throughout this module, every such call is closed by an
                ' EndBulletListRowHTML in the same Case before any image or following list, and
                ' all bullet calls sit between the two.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                ' GetArrowColor is evaluated again for each bullet. Each bullet gets whatever it
                ' returns at that moment rather than one value captured for the whole list.
                AppendBulletItemHTMLArrow(GetArrowColor, "Marking a chart as inactive will not delete it.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "It will only hide the display of the chart when " &
                                                     "the Show All Charts box is unchecked.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Active charts will be designated with a green check mark.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Inactive charts will be designated by a red x and " &
                                                    "will not display in the list box when Show All Charts is unchecked.", sBodyText)
                ' Closes the list opened above, before the images are placed, which keeps the
                ' Create/End pairing intact.
                EndBulletListRowHTML(sBodyText)

                ' Two images follow, one for each state of the Show All Charts box. The caption is
                ' reassigned before each one so the second does not repeat the first.
                sImageName = sImagePath & "lib\activechart1.png"
                sCaption = "Show All Charts"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\activechart2.png"
                sCaption = "Show Only Active Charts"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Counterpart of the Active Chart page for styles, driven by the checkbox on the Style
            ' Catalog screen. The two pages are separate literals, so a change to one does not
            ' reach the other.
            Case "Active Style"

                InsertHelpRow("To designate a style as active or inactive check or uncheck " &
                              "the Style Is Active box on the Style Catalog screen Style Summary tab.", sBodyText)

                ' Same list bracket as in Active Chart, with four bullets appended between the
                ' open and close calls.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Marking a style as inactive will not delete it.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "It will only hide the display of the style when " &
                                                     "the Show All Styles box is unchecked.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Active styles will be designated with a green check mark.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Inactive styles will be designated by a red x.  " &
                                                    "Inactive styles will not display in the list box " &
                                                    "when Show All Styles is unchecked.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Image pair for the two states of Show All Styles, each with its own caption set
                ' just before placement.
                sImageName = sImagePath & "lib\activestyle1.png"
                sCaption = "Show All Styles"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\activestyle2.png"
                sCaption = "Show Only Active Styles"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Three aliases share one page whose content depends on udtGlobal.CameoModule rather
            ' than on which alias was passed. The same key can therefore render differently
            ' depending on the value held in that global at call time.
            Case "Adjusting for Knits", "Knit Fabrics", "Designing for Knits"

                ' Nested Select on the global module value. Exactly the value 4 takes the first
                ' branch; every other value, including 0, takes the Case Else below.
                Select Case udtGlobal.CameoModule

                    ' This branch adds an H2 sub-heading and a three-bullet list before one
                    ' screenshot. The other branch has no list and links a PDF instead.
                    Case 4

                        InsertHelpRow("Patterns drafted in the Women's Daywear Library " &
                                       "can be scaled to accommodate the stretch properties of knit fabrics in the Pattern Design module.", sBodyText)

                        InsertHelpH2("To adjust patterns for knits:", sBodyText)

                        CreateBulletListRowHTML(sColSpan, sBodyText)

                        ' Bullet text may carry inline span markup. Doubled quotes inside a VB
                        ' literal become single quote characters in the output, so
                        ' class=""textRedBold"" is emitted as class="textRedBold".
                        AppendBulletItemHTMLArrow(GetArrowColor, "If you plan to adapt patterns " &
                                           "drafted in the Style Editor to knit fabrics using the Scale " &
                                          "tool in the Pattern Design module, we highly recommend that you create " &
                                          "the patterns in the Style Editor <span class=""textRedBold"">without seam allowances</span>.", sBodyText)

                        AppendBulletItemHTMLArrow(GetArrowColor, "Scale the patterns according to the instructions " &
                                          "the Help Guide Appendix and then add seam allowances to " &
                                          "the patterns in the Pattern Design module.  Otherwise, the seam " &
                                          "allowances will also shrink and become difficult to maintain.", sBodyText)

                        AppendBulletItemHTMLArrow(GetArrowColor, "To determine the amount of stretch for a particular fabric, print the " &
                                          "Stretch Gauge at full scale and then follow the " &
                                          "instructions in the article on <span class=""textHelpLabel"">ADJUSTING FOR KNITS</span> " &
                                         "on the <span class=""textHelpLabel"">HELP CENTER ARTICLES</span> tab.", sBodyText)

                        EndBulletListRowHTML(sBodyText)

                        ' The only image in this branch. Its caption replaces the empty one left
                        ' by the reset.
                        sImageName = sImagePath & "lib\AdjustKnits.png"
                        sCaption = "Scaling Daywear Patterns in Pattern Editor"
                        PlaceHelpImageBelow(sImageName, sCaption)

                    ' Any module value other than 4 lands here: a paragraph pointing at the
                    ' Stretch Type setting, a heading that carries a link, and the setting
                    ' screenshot.
                    Case Else

                        InsertHelpRow("Patterns created in this Library can be scaled " &
                                      "for knit fabrics using the <span class=""textHelpLabel"">STRETCH TYPE</span> setting.  See " &
                                      "<span class=""textHelpLabel"">STRETCH TYPE</span> in the Settings Help.", sBodyText)

                        ' The href is assembled from gsSystemPath when the method runs, not from
                        ' sImagePath. The &nbsp; entities are literal HTML spacing, so the text
                        ' passed to InsertHelpH3 already contains markup and is not plain text.
                        InsertHelpH3("Click here to print the stretch gauge.&nbsp;&nbsp;&nbsp;" &
                                     "<a href=""" & gsSystemPath & "\Help\Stretch_Gauge.pdf" & """>Stretch Gauge</a>", sBodyText)

                        sImageName = sImagePath & "lib\StretchTypeSetting.png"
                        sCaption = "Stretch Type Setting"
                        PlaceHelpImageBelow(sImageName, sCaption)
                End Select


            ' Calibration page: a paragraph, four bullets, a trailing note, then two images. The
            ' note is placed after the list is closed, so it stands apart from the bullets rather
            ' than inside them.
            Case "Calibration Square"

                InsertHelpRow("To verify the accuracy of your printer, you can automatically add " &
                              "a 2 inch X 2 inch (5 cm X 5 cm) square to your patterns.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To toggle the addition of a calibration square " &
                                                     "on the Print or Save screen, check or uncheck the box to add the square.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The calibration square will be placed to the right of the patterns.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "You can move the calibration square to any location on " &
                                                     "the Print screen just as you move patterns.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To determine the accuracy of your printer, you can print " &
                                                     "just the page with the square on it and measure to " &
                                                     "be certain it has retained its scale.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' This note sits between the closed list and the images, so it appears after the
                ' steps it qualifies.
                InsertHelpNoteHTML("You can add a calibration square in Cameo Pattern Design using the " &
                                  "Place Symbol (PS) command.", sBodyText)
                ' Images come from the lib subfolder. The two captions distinguish the Print
                ' screen toggle from the Save Style screen toggle.
                sImageName = sImagePath & "lib\calibration2.png"
                sCaption = "Toggle on Print Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\calibration3.png"
                sCaption = "Toggle on Save Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' First of several tab pages (Collars, Darts, Details, Pockets, Sleeves, Style) that
            ' share a three-bullet shape: options depend on earlier choices, settings enable as
            ' you select, and the rest are disabled. Each is a separate Case with its own
            ' literals.
            Case "Collars Tab"

                InsertHelpRow("The Collars tab contains all of the collar styles and settings.  " &
                             "Settings for lapels and notched collars can also be found on " &
                             "the Collars tab.  Linings will also be available on the Collars tab " &
                             "when the garment type is Jackets.  Available collars will vary among the Cameo programs.", sBodyText)

                ' Three bullets between the open and close calls; the blank line before the close
                ' has no effect on the output.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available collars " &
                                           "will be dependent upon the necklines chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select collars, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied " &
                                           "to the selected the collar will be disabled.", sBodyText)


                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\CollarsTab.png"
                sCaption = "Collars Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Four keys map to the Full Screen page, and a lookup by any of them gives identical
            ' output. A new alias only needs to be added to this label list.
            Case "Compare Patterns", "Full Screen", "Show Full Screen", "Measure Patterns"

                InsertHelpRow("Show Full Screen in the Style Editor provides the means " &
                              "to compare and measure patterns, if desired.  Show Full Screen " &
                              "can accessed from the View menu or top toolbar.", sBodyText)

                ' The longest bullet list on a single screen-feature page, with nine items, each
                ' its own AppendBulletItemHTMLArrow call. Bullets appear in the order of the
                ' calls.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Show Full Screen displays all of the " &
                                            "patterns currently selected for the style.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "On this screen, you can draw lines " &
                                           "and arcs, use the Align, Intersect, Flip, and Move Point tools " &
                                           "to measure and compare pattern shapes.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To measure the lengths of the lines and arcs, " &
                                           "CLICK down with the LEFT mouse button on the desired line " &
                                           "or arc to select it.  " &
                                           "The length of the selected object will appear at the top of the screen just under the Full Screen toolbar. ", sBodyText)

                ' A long bullet is still a single call. Its fragments are concatenated before the
                ' helper sees them, so it renders as one bullet, not several.
                AppendBulletItemHTMLArrow(GetArrowColor, "To get the total length of multiple objects, hold the SHIFT key down " &
                                          "while clicking on each of the objects to select them.  The lengths will be added " &
                                          "together and the total will appear at the top of the screen just under " &
                                          "the Full Screen toolbar.  You can also press the Select Multiple Objects button " &
                                          "on the left side toolbar, click on each object to select it and then unpress " &
                                          "the Select Multiple Objects button.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To flip patterns, select the desired pattern.  " &
                                           "It will turn red once it has been selected.  Press either the " &
                                           "Flip Vertical or Flip Horizontal button.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Align tool can be used to rotate " &
                                           "a piece to meet another piece.  It can be used to create collars " &
                                           "and facings and to check the shape of  curves " &
                                           "and other pattern parts that must match.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "You can merge patterns saved patterns onto Show Full Screen " &
                                          "with the Merge command.  Merging files is for comparison purposes only.  " &
                                          "You CANNOT edit and save patterns on this screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "See the Pattern Design Guide for more detailed explanations " &
                                           "of selecting objects, drawing lines and arcs, and using the " &
                                           "Align, Intersect, Move Point, and Measure tools. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "You can also use the native two-letter commands to invoke the " &
                                           "Full Screen tools shown below each toolbar button.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' ToolbarViewMenu.png is reused by the Decimal Chart, Design Toolbar and View Menu
                ' pages with different or empty captions. Replacing that file changes all of them.
                sImageName = sImagePath & "lib\ToolbarViewMenu.png"
                sCaption = "View Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\FullScreen1.png"
                sCaption = "Full Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\FullScreen2.png"
                sCaption = "Measure On Full Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Components page with two aliases. Its last bullet refers readers to the individual
            ' tab pages rather than repeating them, and it ends with one image for tops and
            ' jackets and one for pants and skirts.
            Case "Components", "Style Components"

                InsertHelpRow("Style components include sleeves, collars, pockets, " &
                              "hemlines, and darts.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Access the desired style component by clicking " &
                                        "on the tabs available for the selected garment type.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available components such as collars and sleeves " &
                                       "will be determined by style options selected such as neckline " &
                                       "or armhole type.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "See Collars Tab, Darts Tab, Details Tab, " &
                                   "Pockets Tab, and Sleeve Tab for additional details.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The two captions name garment groups, so they are independent of which alias key
                ' was passed in.
                sImageName = sImagePath & "lib\ComponentsBlouse.png"
                sCaption = "Tops/Jackets Components"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ComponentsPants.png"
                sCaption = "Pants/Skirts Components"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Darts tab page in the shared tab shape: a paragraph, three bullets and one
            ' screenshot.
            Case "Darts Tab"

                InsertHelpRow("The Darts tab contains all of the dart options and settings.  " &
                              "Dart options will vary among the Cameo programs.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available darts " &
                                           "will be dependent upon the style options chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select darts, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied " &
                                           "to the selected the darts will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Single image for this tab, captioned with the tab name.
                sImageName = sImagePath & "lib\DartsTab.png"
                sCaption = "Darts Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' No bullet list here: one paragraph and two images, the chart first and then the menu
            ' image.
            Case "Decimal Chart"

                InsertHelpRow("The Cameo programs require input in decimals.  " &
                             "Fractions cannot be entered.  The Decimal Chart shows " &
                             "the conversion chart of fractions to decimals.  " &
                             "Access the Decimal Chart under the Tools menu.", sBodyText)

                sImageName = sImagePath & "lib\DecimalChart.png"
                sCaption = "Decimal Chart"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Second reuse of the shared menu image, with the same caption as on the Full
                ' Screen page.
                sImageName = sImagePath & "lib\ToolbarViewMenu.png"
                sCaption = "View Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Three aliases for the longest page in the module: three paragraphs, three notes, an
            ' eleven-step list, a closing note and five images. The notes come before the list, so
            ' the explanation of factory settings precedes the steps.
            Case "Defaults", "Default Style Settings", "Default Settings"

                InsertHelpRow("After you have completed your fitting garments " &
                          "and are satisfied with the fit, the program provides " &
                          "the ability for you to choose your own default settings " &
                          "for many of the settings used fitting such as " &
                          "armhole depth, ease, neckline depth, etc.", sBodyText)

                InsertHelpRow("Once saved, these Defaults will be recalled and used to make " &
                              "the initial settings for each of the garment types.  " &
                              "Defaults must be saved for each measurement chart " &
                              "while it is loaded and for each garment type.", sBodyText)

                InsertHelpRow("We highly recommend that you review the Design and Fit " &
                              "Settings Guide to better understand how each setting " &
                              "affects drafting the patterns.  " &
                              "The Defaults Summaries can be viewed on each garment style screen " &
                              "by clicking on the corresponding tab.", sBodyText)

                ' Notes and paragraphs go through different helpers, so they can be styled
                ' differently even though both simply take the text and sBodyText.
                InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you " &
                               "launch the program for the first time, the patterns will be drafted to " &
                               "factory settings.  Factory settings ARE NOT our recommendations " &
                               "for your personal settings.  They are simply a place for the program to start.  " &
                               "Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)

                ' The doubled quotes in this literal put the checkbox label inside real double
                ' quote characters in the output. The leading space in the string is kept as
                ' written.
                InsertHelpNoteHTML(" If you make desired settings on any garment style screen and want to " &
                                   "save these settings as defaults for future garments, choose Defaults on " &
                                   "the garment screen top toolbar.  If ""Always set current settings as defaults on Defaults screen"" " &
                                   "is checked on the System Settings screen, the program will fill in the default settings " &
                                   "on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)

                InsertHelpNoteHTML(" The Defaults screen can only be accessed from the Classic Interface.", sBodyText)


                ' Eleven step bullets follow, in the order a user performs them; reordering the
                ' calls reorders the steps.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To set Defaults for a measurement chart, " &
                                       "first load the measurement chart on the Measurements screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose a garment type on the Home screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Defaults on the garment screen tool bar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Default Settings screen will appear with the settings " &
                                   "set for the garment type.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To set defaults, choose the desired tab at the top " &
                                    "of the Defaults Settings screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired changes to the available default " &
                                   "settings.  As you select a setting, a description of that setting will " &
                                   "appear on the Settings Description tab on " &
                                   "right side of the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To view the summary, click on the Defaults " &
                                   "Summary Tab on the right side of the Defaults screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Once you have made any desired changes to the settings, " &
                                   "select the garment types to which to apply the settings.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select to save the settings for the currently loaded " &
                                   "measurement chart only or to save for all future measurement charts.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Save</span> button to save the default " &
                                    "settings as indicated.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The default settings will be recalled the next " &
                                       "time the program is launched, the measurement chart is loaded, " &
                                       "and the garment type is chosen.", sBodyText)

                ' The list is closed before the final note so that the overlay remark follows the
                ' steps rather than becoming a twelfth bullet.
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML(" Settings made on the Defaults screen Overlay tab will be used " &
                                   "to display the Fit Garment Overlay.", sBodyText)

                ' Five images in a fixed order. DefaultsHelp.png is shared with the Settings Help
                ' page, DefaultsOverlay.png with the overlay page, and ToolbarOverlay.png with the
                ' Design Toolbar page.
                sImageName = sImagePath & "lib\Defaults.png"
                sCaption = "Fit and Design Default Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsHelp.png"
                sCaption = "Default Settings Help and Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsGarments.png"
                sCaption = "Defaults Garments Options"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsOverlay.png"
                sCaption = "Overlay Defaults"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarOverlay.png"
                sCaption = "Show/Hide Overlay"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Short page: one paragraph and a single summary screenshot.
            Case "Defaults Tab"

                InsertHelpRow("To view the current design and fit settings, click " &
                              "on the Defaults tab " &
                              "on any of the Classic Interface garment screens.", sBodyText)

                sImageName = sImagePath & "lib\DefaultsTab.png"
                sCaption = "Fit and Design Default Settings Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' The lead paragraph serves as an intro line for the three steps. Both warnings are
            ' notes placed after the list, so they follow the steps.
            Case "Delete Style"

                InsertHelpRow("To delete a style:", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Style Catalog on the Home screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style name in the list on the left or " &
                                           "click on the image to view the style.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Delete Style in the toolbar.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Two separate notes rather than one, so each warning is its own note piece.
                InsertHelpNoteHTML("Deleting the style will delete ALL items associated " &
                                   "with the style including the style record, images, summary, and pattern files.  " &
                                   "This command CANNOT be undone.", sBodyText)

                InsertHelpNoteHTML("Pattern files saved on your computer, changed " &
                                   "in Pattern Design, and resaved in the same location will " &
                                   "also be deleted.  Save any Pattern Design files to a different " &
                                   "folder if you wish to keep them.", sBodyText)

                ' Toolbar image first, then the catalog screen, matching the order of the steps.
                sImageName = sImagePath & "lib\StyleCatalogDeleteToolbar.png"
                sCaption = "Delete on Style Catalog Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DeleteStyle.png"
                sCaption = "Delete a Style in Style Catalog"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Six keys, the largest alias group, all render this settings page. Because matching
            ' is on the whole string, "Settings" alone matches none of them and falls to Case
            ' Else, while "Settings Help" has its own separate page further down.
            Case "Design Settings", "Style Settings Tab", "Settings Tab", "Fit and Design Settings", "Design and Fit Settings", "Style Settings"

                InsertHelpRow("Design and fit settings are those settings that allow you to " &
                              "customize the style options you have chosen to improve " &
                              "the fit or create a new style.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Design and fit settings are typically found " &
                                        "on the Settings tab on the selected style screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Design and fit settings can also be found on the " &
                                           "Sleeves, Collars, Details, and Pockets tabs.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available settings will be dependent upon the style " &
                                   "options chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected " &
                                   "the style options will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Two notes after the list; the second wraps its factory-settings sentence in a
                ' label span inside the literal.
                InsertHelpNoteHTML("Fit and design settings will vary among the Cameo Pattern Libraries.", sBodyText)

                InsertHelpNoteHTML("The program requires initial settings to draft patterns.  " &
                                   "When you launch the program for the first time, the patterns " &
                                   "will be drafted to factory settings.  <span class=""textHelpLabel"">Factory settings ARE NOT " &
                                   "our recommendations for your personal settings</span>.  They are " &
                                   "simply a place for the program to start.  Your fitting garments " &
                                   "and personal preferences will help you determine design " &
                                   "and fit settings.", sBodyText)

                ' Three images, one each for tops, pants and skirts. Each caption is set right
                ' before its image.
                sImageName = sImagePath & "lib\TopsSettingsTab.png"
                sCaption = "Tops Fit and Design Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\PantsSettingsTab.png"
                sCaption = "Pants Fit and Design Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SkirtsSettingsTab.png"
                sCaption = "Skirts Fit and Design Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Four aliases. This page has no lead paragraph, so the bullet list follows the
            ' heading directly.
            Case "Designing a Style", "Design Styles", "Designing Styles", "Design Style"

                ' The list opens immediately after the heading and holds twelve bullets.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Design Styles screens display the garment " &
                                        "drafting screens with the patterns drafted on the Patterns " &
                                        "tab on the left side of the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Front and back sketches will appear in the windows below " & "the patterns.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The style options (darts, collars, sleeve, " &
                                    "pockets, etc.) and settings will be displayed on tabs on the " &
                                    "right side of the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Design your style by selecting the clicking on " &
                                   "the corresponding style option buttons.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will appear and update " &
                                   "automatically as you click.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select from the available tabs on the right " &
                                   "side of the Design Styles screen to choose Darts, " &
                                   "Sleeves, Collars, Details, and Pockets.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Patterns can be further manipulated by changing the " &
                                   "design settings such as armhole depth, neckline depth, neckline width, " &
                                   "button size, flare, and length.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To change the design and fit settings, click the " &
                                   "Settings tab on any garment design screen. " &
                                   "The settings available for the style options chosen will be enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Some options will not be available depending upon " &
                                   "the option buttons selected. For example, if the raglan bodice " &
                                   "is chosen, the only sleeve available will be the raglan sleeve " &
                                   "since it is not possible to sew other sleeve types " &
                                   "into a raglan bodice.", sBodyText)

                ' The last three bullets name the Summary, Defaults and Dimensions tabs, each of
                ' which also has a matching image at the end of this case.
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the <span class=""textHelpLabel"">Summary</span> tab to view the style summary.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the<span class=""textHelpLabel"">Defaults</span> tab to view a list of " &
                                       "the current default design and fit settings.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the<span class=""textHelpLabel"">Dimensions</span> tab to view a list of " &
                                       "garment dimensions for the currently selected style options.", sBodyText)

                ' Closes the twelve-bullet list before the run of screenshots.
                EndBulletListRowHTML(sBodyText)

                ' Nine screenshots follow in a fixed order. Each caption is set immediately before
                ' its image, so none of them uses the empty caption.
                sImageName = sImagePath & "lib\DesignStyleScreen.png"
                sCaption = "Designing Styles"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\PatternsTab.png"
                sCaption = "Patterns Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ComponentsTab.png"
                sCaption = "Components and Settings Tabs"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleTab.png"
                sCaption = "Choose Style Options"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SettingsTab.png"
                sCaption = "Make Design and Fit Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\Sketches.png"
                sCaption = "Style Sketches"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SummaryTab.png"
                sCaption = "Summary Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsTab.png"
                sCaption = "Defaults Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DimensionsTab.png"
                sCaption = "Dimensions Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Toolbar page: twelve bullets, one per toolbar control with the control name inside a
            ' label span, followed by eight images.
            Case "Design Toolbar"

                InsertHelpRow("The Design screens toolbar provides access to all the functions needed " &
                          "to draft your style.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                ' Each bullet literal carries its own span markup, so the helper receives HTML
                ' fragments and not plain text.
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Home </span>to return to the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Charts </span>to go to the Measurements screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Defaults</span> to open the Defaults screen " &
                                    "for setting design and fit default settings.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Show/Hide Overlay</span> to toggle the display " &
                                   "of the Fit Garment Overlay.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">View/Zoom All</span> to view the patterns " &
                                   "at their largest possible magnification.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">View/Zoom Window</span> to magnify the patterns " &
                                    "inside a user-drawn window.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">View/Full Screen</span> to open Full Screen.  " &
                                    "Full Screen displays all the patterns for the " &
                                    "currently selected style options.  On this screen, you can draw " &
                                    "lines and arcs, use the Align, Intersect, Flip, and Move Point tools " &
                                    "to measure and compare pattern shapes.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">View/Decimal Chart</span> to display the fractions " &
                                   "to decimals conversion chart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">View/Ease Chart</span> to display the recommended " &
                                   "ease settings for various garment types.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Save</span> to save your style selections, " &
                                    "patterns, and summary.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Print</span> to print your patterns, " &
                                   "summary, and guide sheet.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Calc</span> to display a standard calculator.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' First of eight toolbar images. The caption literal is passed exactly as written.
                sImageName = sImagePath & "lib\Toolbar.png"
                sCaption = "Design Screns Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarDefaults.png"
                sCaption = "Defaults Settings Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarOverlay.png"
                sCaption = "Show/Hide Overlay"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarViewMenu.png"
                sCaption = "View Menu"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarZooms.png"
                sCaption = "Zooms"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarFullScreen.png"
                sCaption = "Full Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarSave.png"
                sCaption = "Save"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ToolbarPrint.png"
                sCaption = "Print"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Details tab page in the shared tab shape: paragraph, three bullets, one image.
            Case "Details Tab"

                InsertHelpRow("The Details tab contains all of the details options such " &
                              "as hemline shapes and treatments and settings.  Detail options will " &
                              "vary among the Cameo programs.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available details options " &
                                           "will be dependent upon the style options chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select detail options, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied " &
                                           "to the selected the options will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\DetailsTab.png"
                sCaption = "Details Tab"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Two aliases. DimensionsTab.png is also placed by the Designing a Style page, so both
            ' show the same file.
            Case "Garment Dimensions", "Dimensions Tab"

                InsertHelpRow("The finished garment dimensions can be viewed on the Dimensions tab " &
                          "on the left side of any garment style screen while in the Classic Interface.  " &
                          "The garment dimensions will change as you make " &
                          "changes to the style options and settings.", sBodyText)

                sImageName = sImagePath & "lib\DimensionsTab.png"
                sCaption = "Dimensions Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Paragraph and one image, with no list.
            Case "Ease Chart"

                InsertHelpRow("The Ease Chart displays the recommended ease settings for the " &
                          "various garment types.  See the Measuring Guide for further details on ease.  " &
                          "Access the Ease Chart under the View menu in the Classic interface.", sBodyText)

                sImageName = sImagePath & "lib\EaseChart.png"
                sCaption = "Ease Chart"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Two aliases, one of them containing a slash. A caller must pass "Open/Edit Patterns"
            ' with the slash exactly for this label to match.
            Case "Edit Patterns", "Open/Edit Patterns"


                InsertHelpRow("Saving a style in Style Editor saves the style options " &
                     "and settings to a record in a database using the style name you entered. " &
                     " You can recall this style record and make changes to the style options or " &
                     "settings for the saved style AND you can draft the patterns for the " &
                     "style using a different measurement chart. ", sBodyText)

                ' Five steps follow. The last bullet is written straight after the fourth with no
                ' blank line, which has no effect on the output.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Style Catalog " &
                                  "on the Home screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style from the list on the left " &
                                  "or by clicking on the image in the gallery.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Patterns</span> button on the Style Catalog " &
                                   "screen toolbar to load the selected style onto the garment design " &
                                   "screen.  All of the style options and settings saved in the style record " &
                                   "will be set and the patterns drafted accordingly.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "If you have loaded a measurement chart other than the " &
                                           "one used to create the style record, you may need to adjust " &
                                           "some of the settings such as garment, sleeve, or pant " &
                                           "length for the new measurement chart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired changes to the style options and " &
                                           "settings and press <span class=""textHelpLabel"">Save</span>  on the toolbar to " &
                                           "save your changes.  You can choose to create an entirely " &
                                           "new style by entering a new style name or overwrite the " &
                                           "existing style by keeping the current style name.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The note is placed after the list closes, so it follows the steps it qualifies.
                ' Its leading space is part of the literal.
                InsertHelpNoteHTML(" Opening the style record in the corresponding garment design screen " &
                                   "DOES NOT open the patterns that were saved on your computer when " &
                                   "you saved the style.  Pattern files saved on your computer that have " &
                                   "been edited in Pattern Design CANNOT be reopened in Style Editor.", sBodyText)


                ' StyleCatalogPatternsToolbar.png and StyleCatalogOpenedPatterns.png are placed
                ' again on the Style Catalog page, there with slightly different captions.
                sImageName = sImagePath & "lib\StyleCatalogPatternsToolbar.png"
                sCaption = "Patterns on Style Catalog Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogSummary.png"
                sCaption = "Style Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogOpenedPatterns.png"
                sCaption = "Patterns Opened on Design Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Four aliases for the overlay page: a paragraph, seven bullets and two images.
            Case "Fit Garment Overlay", "Fit Overlay Settings", "Overlay Tab", "Fit Garment Overlay Settings"

                InsertHelpRow("The fit garment overlay is a representation of the " &
                              "body measurements with the same ease and fit " &
                              "settings set for the Fit Garment defaults.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The pattern pieces can be viewed with a fit " &
                                   "garment overlay to show how each style changes " &
                                   "from the body measurements and default settings.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "This fit garment overlay appears as a pink outline on " &
                                    "top of the drafted patterns. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The on-screen Fit Garment Overlay can be " &
                                        "toggled on or off by choosing Show/Hide Overlay " &
                                        "on the Design screens toolbar. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Use the fit garment overlay to see how ease, " &
                                   "armhole depth, neckline depth, style length, " &
                                   "and other settings change your style from " &
                                   "that of your fitting garments.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Defaults saved for Fitting Garments will " &
                                   "also determine the display of the fit garment overlay.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The fit garment overlay can be saved and " &
                                   "printed with the patterns, if desired.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings made on the Defaults screen Overlay tab " &
                                   "will be used to display the fit garment overlay.", sBodyText)

                EndBulletListRowHTML(sBodyText)


                ' The first image reuses the caption "Show/Hide Overlay" that the Design Toolbar
                ' page also uses, but with a different file.
                sImageName = sImagePath & "lib\FitGarmentsOverlay.png"
                sCaption = "Show/Hide Overlay"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsOverlay.png"
                sCaption = "Overlay Settings on Defaults Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Patterns tab page. No caption is assigned anywhere in this case.
            Case "Patterns Tab"

                InsertHelpRow("The Patterns tab is found on all of the Garment Style screens.  ", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Patterns tab displays the drafted patterns as the " &
                                       "style options and settings change.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Patterns tab also displays the style sketches " &
                                   "for the currently selected style options.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary, Defaults Summary, and Garment Dimensions can also " &
                                    "be found on the Patterns tab.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' With no caption set in this case, the image is placed with the empty caption
                ' left by the reset at the top.
                sImageName = sImagePath & "lib\PatternsTab.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Pockets tab page in the shared tab shape.
            Case "Pockets Tab"

                InsertHelpRow("The Pockets tab contains all of the pocket styles and settings. " &
                              " Pocket options will vary among the Cameo programs.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available pockets " &
                                           "will be dependent upon the styles chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select pockets, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied " &
                                           "to the selected the pocket will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Again no caption is assigned in this case, so this image also goes out with the
                ' empty caption.
                sImageName = sImagePath & "lib\PocketsTab.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Two aliases. A note about drafting for the left side comes before the steps so it is
            ' read first.
            Case "Print Style", "Print Patterns"

                InsertHelpRow("To print a style including the patterns and summary " &
                             "first make all of the desired style option selections " &
                             "and design and fit settings on the garment type screen. ", sBodyText)

                ' The same note text, with "printing" replaced by "saving", appears on the Save
                ' page, and the two literals are maintained separately.
                InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  " &
                                   "If you are using measurements for the right side of the body, " &
                                   "you can choose to flip the patterns before printing.", sBodyText)

                ' Seven steps, ending with the move to the Print screen.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Print</span> on the top toolbar on the Design Style screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for your style in the textbox OR choose an " &
                                          "existing style from the list box on the left and press Next.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Print Style screen will appear with " &
                             "all of the patterns drafted for the style, " &
                             "the front and back sketch, and the style summary.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to print the patterns with the fit garment overlay.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to flip the patterns for the right side of the body.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to include a print calibration square.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press Print Patterns on the toolbar to go to the Print screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\ToolbarPrint.png"
                sCaption = "Print Button on Design Style Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleName.png"
                sCaption = "Print Style Name"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\PrintStyleScreen.png"
                sCaption = "Print Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' This image has the same caption, "Print Style Screen", as the one before it;
                ' only the file name differs.
                sImageName = sImagePath & "lib\PrintStyleToolbar.png"
                sCaption = "Print Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\PrintScreen.png"
                sCaption = "Print Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Summary printing page. Its two images come from the reports subfolder instead of
            ' lib.
            Case "Print Style Summary"

                InsertHelpRow("To print a style including the patterns and summary " &
                              "first make all of the desired style option selections " &
                              "and design and fit settings on the garment type screen. ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Print</span> on the top toolbar on the Design Style screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for your style in the textbox OR choose an " &
                                         "existing style from the list box on the left and press Next.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Click on the Summary tab to view the Style Summary.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press Print Summary on the toolbar to go to the " &
                                    "Summary Print Preview screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The paths use reports\ under sImagePath, which keeps the same trailing-backslash
                ' joining rule.
                sImageName = sImagePath & "reports\PrintStyleScreenSummary.png"
                sCaption = "Print Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "reports\PrintStyleToolbar.png"
                sCaption = "Print Style Screen Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Reprint page: paragraph, a note about printer changes, a six-step list and two
            ' images.
            Case "Reprint Patterns"


                InsertHelpRow("The Cameo Print screen will automatically save the layout of " &
                        "your patterns as seen on the Print screen each time you close the " &
                        "Print screen.  Reprint Patterns allows you to recall a style that " &
                        "has been previously printed and reprint it.  You can choose to print " &
                        "one or all patterns.", sBodyText)

                ' The note comes before the list, so the printer caveat is read before the steps.
                InsertHelpNoteHTML("If settings for the printer you originally selected " &
                                   "have changed since saving the selected print layout " &
                                   "OR you have a different printer, the printer layout " &
                                   "CANNOT reopen exactly the same as it was saved.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To reprint patterns, choose Style Catalog " &
                                          "on the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Reprint Patterns</span> on the Print drop-down menu.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "A list of saved print layouts will appear.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired layout from the list box to view it.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Print</span> " &
                        "button on the toolbar and the Print screen will open.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To delete the selected layout, press the " &
                                   "Delete button on the RePrint screen toolbar.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\StyleCatalogReprintToolbar.png"
                sCaption = "Reprint from Style Catalog"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\ReprintStyle.png"
                sCaption = "Reprint Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Reset page: paragraph, note, five steps, one image.
            Case "Reset Defaults"

                InsertHelpRow("Reset Defaults deletes saved personal default settings " &
                              "for the selected garment types and returns the program " &
                              "to factory settings.", sBodyText)

                InsertHelpNoteHTML("Factory settings are not our recommendations for your personal settings.  " &
                                   "They are simply a place for the program to start.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To reset defaults, select a garment type on the Home screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Defaults on the toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired garment types to reset.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Reset button on the Defaults toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The program will be returned to factory " &
                                          "settings for the selected garment types.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Only one image, with its caption set just before it.
                sImageName = sImagePath & "lib\ResetDefaults.png"
                sCaption = "Reset Fit and Design Default Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Four labels. The last is "Save Style" followed by two spaces, which is a distinct
            ' key from "Save Style", so a caller sending that padded form also lands on this page.
            Case "Save Patterns", "Save Summary", "Save Style", "Save Style  "

                InsertHelpRow("To save a style including the style record, " &
                              "patterns, and summary first make all the desired style " &
                              "option selections and design and fit settings on the " &
                              "garment type screen.  A style record will be created in the " &
                              "database using the name you entered.  You can recall this " &
                              "style record and make changes to the style options or settings " &
                              "for the saved style OR you can draft the patterns for the " &
                              "style using a different measurement chart.", sBodyText)

                ' Same left-side drafting note as on the Print Style page, with its own wording.
                InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  " &
                                   "If you are using measurements for the right side of the body, " &
                                   "you can choose to flip the patterns before saving.", sBodyText)

                ' Nine steps, from choosing Save through where the saved files end up.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Save</span> on the top toolbar on the Design Style screen screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for your style in the textbox in the upper left corner of the Save Style " &
                            "screen OR choose an existing style from the list box on the left " &
                            "should you wish to replace the existing style with the current one.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to save the patterns with the fit garment overlay.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to flip the patterns for the right side of the body.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to add a print calibration square to your patterns.  " &
                                            "This calibration square can be measured after printing " &
                                            "your patterns on paper or projecting them to be " &
                                            "certain they printed to the correct scale.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "After entering a style name or selecting " &
                                    "an existing style from the list box, press " &
                                    "Save on the Save Style toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The saved style will now be available on the Style Catalog screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will be saved in the Patterns folders.", sBodyText)

                ' VB literals have no backslash escapes, so "Styles\Summaries" is emitted with a
                ' literal backslash.
                AppendBulletItemHTMLArrow(GetArrowColor, "The style summary and style sketches will be " &
                                      "saved in the Styles\Summaries folders.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Trailing note after the list, pointing to the Articles tab.
                InsertHelpNoteHTML("To create PDF patterns files, see the articles - " &
                                      "Printing to PDF and Projecting Your Patterns on the " &
                                      "Articles tab.", sBodyText)


                ' Seven images in the order of the steps. The last two come from the sysmgr
                ' subfolder.
                sImageName = sImagePath & "lib\ToolbarSave.png"
                sCaption = "Save on the Design Screen Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SaveStyleScreen.png"
                sCaption = "Save Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SaveStyleImagesTab.png"
                sCaption = "Save Style Screen Images"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SaveNextScreen.png"
                sCaption = "Save Next Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SaveStyleCatalogScreen.png"
                sCaption = "Style Catalog Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' These folder screenshots are under sysmgr rather than lib, joined with the same
                ' trailing-backslash rule.
                sImageName = sImagePath & "sysmgr\FoldersPatterns.png"
                sCaption = "Patterns Folders"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "sysmgr\FoldersStyles.png"
                sCaption = "Summaries Folders"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Settings Help page: paragraph, three bullets, a note, two images.
            Case "Settings Help"

                InsertHelpRow("The Help Center Style Settings tab provides a description of each and " &
                          "every design and fit setting in the Cameo programs.    ", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "You can also access the Settings " &
                                           "descriptions by clicking on the Styles Settings tab on this Help screen.  " &
                                           "All settings are listed in alphabetical order.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings descriptions are also displayed on the " &
                                  "Defaults screen when you select a setting.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Available settings will vary among the Cameo " &
                                          "Pattern Libraries.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' This note follows the list and limits the tab to the Pattern Libraries.
                InsertHelpNoteHTML("The Style Settings tab will only be visible in the Pattern Libraries.", sBodyText)


                ' Image taken from the learning\intro subfolder; HelpCenter.png on the Tabs page
                ' comes from the same folder.
                sImageName = sImagePath & "learning\intro\HelpSettings.png"
                sCaption = "Help Center Style Settings Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\DefaultsHelp.png"
                sCaption = "Settings Descriptions on Defaults Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Two aliases. Two paragraphs describe the sketch in two different interfaces,
            ' followed by a note and a two-bullet list.
            Case "Sketches", "Style Sketches"

                InsertHelpRow("A front and back sketch " &
                              "of the selected style options will appear in the lower left corner " &
                              "of the Design Styles screen below the patterns. ", sBodyText)

                ' A separate paragraph call, so the two interface descriptions render as two rows
                ' and not one.
                InsertHelpRow("A front and back sketch " &
                               "of the selected style options will appear on the right " &
                               "side of the Designer Interface screen. ", sBodyText)

                InsertHelpNoteHTML("This sketch is a visual aid only.  The sketch is not " &
                                   "an exact representation of the finished garment.", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "The purpose of this sketch is to " &
                                    "demonstrate how the main components " &
                                    "(bodice, skirt or pants, collar, pockets, sleeves, and cuffs) " &
                                    "will look together.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Design options such as ease, armhole depth, " &
                                   "button size, button width, neckline depth, " &
                                   "shoulder pad allowance, pocket size, collar width " &
                                   "cuff width, etc. will have no affect on the style depicted.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' No caption is assigned in this case, so the sketch image uses the empty caption
                ' from the reset.
                sImageName = sImagePath & "lib\Sketches.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Sleeves tab page in the shared tab shape.
            Case "Sleeves Tab"

                InsertHelpRow("The Sleeves tab contains all of the sleeves styles and settings.  " &
                              "Sleeve options will vary among the Cameo programs.", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "Available sleeves will be dependent " &
                                          "upon the style options chosen on the Styles tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select sleeves, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied " &
                                           "to the selected the sleeve will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Caption left unset in this case, so the empty caption is passed.
                sImageName = sImagePath & "lib\SleevesTab.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' The only case that places no image. Its last piece is the link paragraph.
            Case "Stretch Gauge"

                InsertHelpRow("To determine the amount of stretch for a particular fabric, " &
                              "print the Stretch Gauge at full scale and then follow the " &
                              "instructions below.  The Stretch Gauge " &
                              "can be found at the very end of the Cameo Help Guide.", sBodyText)

                InsertHelpNoteHTML(" Percentage of stretch is an estimate only and will vary " &
                                   "with the type of fabric selected.  The percentages to scale the " &
                                   "patterns are guidelines only can be adjusted as desired.", sBodyText)

                InsertHelpRow("See the Help section on Adjusting for Knits or the Appendix in the " &
                              "Help Guide for additional details.", sBodyText)

                ' Here the link is a paragraph rather than an H3 as in the knits branch, and it
                ' names a differently titled PDF under the same Help folder. Both names are fixed
                ' literals, so renaming either file means editing its literal. The href reads
                ' gsSystemPath at call time.
                InsertHelpRow("Click here to print the stretch gauge.&nbsp;&nbsp;&nbsp;" &
                             "<a href=""" & gsSystemPath & "\Help\BrivoMex_Stretch_Gauge.pdf" & """>Stretch Gauge</a>", sBodyText)

            ' VELROVEXHome.png is the same file shown on the Women's Day Wear page.
            Case "Style Editor"

                ' This span uses the class txt-dkbluebold, while most other labels in the module
                ' use textHelpLabel.
                InsertHelpRow("In the <span class=""txt-dkbluebold"">STYLE EDITOR</span>, " &
                             "you can create hundreds of garment styles drafted to " &
                             "the measurements entered and the design and fit settings selected.", sBodyText)

                InsertHelpRow("To access the <span class=""txt-dkbluebold"">STYLE EDITOR</span>, " &
                              "choose from the available garment types in the <span class=""textHelpLabel"">HOME</span> screen " &
                              "center panel.", sBodyText)

                ' One note between the two paragraphs and the image.
                InsertHelpNoteHTML("Garment types will vary among the Cameo Libraries.", sBodyText)

                sImageName = sImagePath & "HomeScreens\VELROVEXHome.png"
                sCaption = "Style Editor"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Style tab page: shared tab shape plus three images. The last two carry the same
            ' caption, "Style Settings".
            Case "Style Tab"

                InsertHelpRow("The Style tab contains all of the main style options " &
                              "for the garment type.  Style options will vary among the Cameo programs.", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "Available style will be dependent " &
                                          "upon the various options chosen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "As you select style options, " &
                                           "the appropriate settings will also become enabled.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to " &
                            "the selected the style options will be disabled.", sBodyText)

                EndBulletListRowHTML(sBodyText)


                sImageName = sImagePath & "lib\StyleTab.png"
                sCaption = "Style Tab"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SettingsTab.png"
                sCaption = "Style Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The disabled-settings image reuses the caption of the image before it, so only
                ' the file distinguishes them.
                sImageName = sImagePath & "lib\SettingsTabDisabled.png"
                sCaption = "Style Settings"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Style Summary page: paragraph, five bullets, three images.
            Case "Style Summary"

                InsertHelpRow("The Style Summary is a comprehensive list of " &
                              "all of the current style options " &
                              "selected and design and fit settings.", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary includes the " &
                                          "current body measurements and finished " &
                                          "garment measurements.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary also contains " &
                                   "the front and back sketch.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Summary can be printed or saved " &
                                   "as a DOCX file that can be opened " &
                                   "and edited in the Cameo Report Editor or a word processor.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To view the style summary, select the " &
                                            "Summary tab on any Design Style screen " &
                                            "and the Style Catalog and Print screens.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "We HIGHLY recommend that you review your " &
                                           "Style Summary prior to printing and saving.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The three captions name the three screens where the summary is shown.
                sImageName = sImagePath & "lib\SummaryTab.png"
                sCaption = "Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SummaryStyleCatalog.png"
                sCaption = "Summary - Style Catalog"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\SummaryPrintStyle.png"
                sCaption = "Summary - Print Style Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Tabs page: paragraph, three bullets, two images from two different subfolders.
            Case "Tabs"

                InsertHelpRow("Tabs provide access to various program options and features.", sBodyText)


                CreateBulletListRowHTML(sColSpan, sBodyText)


                AppendBulletItemHTMLArrow(GetArrowColor, "You will find tabs on the Help Center screen " &
                                         "for help topics, articles and videos.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "You will also find tabs on the Style screens, " &
                                              "Default Settings screens, and Style Catalog.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Simply click on the desired tab to navigate " &
                                              "to that part of the program.", sBodyText)

                EndBulletListRowHTML(sBodyText)


                ' HelpCenter.png is taken from learning\intro, and the second image from lib.
                sImageName = sImagePath & "learning\intro\HelpCenter.png"
                sCaption = "Tabs - Help Center"
                PlaceHelpImageBelow(sImageName, sCaption)


                sImageName = sImagePath & "lib\StyleTab.png"
                sCaption = "Tabs"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' View Menu page has no lead paragraph; the three-bullet list follows the heading
            ' directly.
            Case "View Menu"

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All shows all patterns at the largest possible magnification.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window changes the zoom so " &
                                      "that a user defined area fills the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Show Full Screen enlarges the pattern viewing window " &
                                           "to fill the entire screen.  " &
                                          "Show Full Screen also provides functions for measuring " &
                                          "the objects (lines and arcs) that make up each pattern piece.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' No caption is set in this case, so the menu image uses the empty caption, unlike
                ' the other pages that place the same file with a caption.
                sImageName = sImagePath & "lib\ToolbarViewMenu.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Zooms page: paragraph, two bullets, one image. The two bullet literals are the same
            ' as the first two on the View Menu page.
            Case "Zooms"

                InsertHelpRow("The zoom tools change the magnification of the patterns " &
                               "on the style screens.  Access the Zooms from the View menu.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All shows all patterns at the largest possible magnification.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window changes the zoom so " &
                                          "that a user defined area fills the screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\Zooms.png"
                sCaption = "Zooms"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Five aliases for the Style Catalog page: paragraph, ten bullets, two notes and nine
            ' images.
            Case "Style Catalog", "Edit Style Record", "Open/Edit Style", "Edit Style Catalog", "Catalog"

                InsertHelpRow("Style records created with <span class=""textHelpLabel"">Save</span> can be " &
                              "opened and edited by choosing Style Catalog " &
                              "on the Home screen bottom panel.  You can choose any measurement chart for " &
                              "Style Catalog.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To edit an existing style, first load the desired measurement chart on the " &
                                          "Measurements screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Style Catalog</span> on the Home screen " &
                                          "bottom panel.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style name from the list on the left " &
                            "or click on the style image view the style summary, notes, " &
                            "and any images associated with the style record.", sBodyText)

                ' A span inside the bullet marks one sentence as a label while the rest of the
                ' bullet stays plain.
                AppendBulletItemHTMLArrow(GetArrowColor, "To set a style as active or inactive, check or uncheck the " &
                            "Style is Active box.  " &
                            "<span class=""textHelpLabel"">Making a style inactive, does not delete the style.</span>  " &
                            "It only hides the style name in the list box, if Show All Styles " &
                            "is not checked.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Add photos and notes as desired.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Update</span> on the Style Catalog toolbar " &
                                    "after making all desired changes to the style record.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Patterns</span> " &
                                    "on the Style Catalog toolbar to " &
                                    "reopen the patterns on the garment type screen " &
                                    "to draft to a new measurement chart or make changes " &
                                    "to the style options or design and fit settings.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Delete</span> on the Style Catalog toolbar " &
                                          "to delete the style record, " &
                            "summary, and patterns.  This command CANNOT be undone.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Pattern Design</span> on the Style Catalog toolbar " &
                                          "to open the patterns in the Pattern Design module.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To print the Style Summary, select the Style Summary tab " &
                                    "and press the <span class=""textHelpLabel"">Report</span> button.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Two notes follow the closed list; each is a separate call, and the first
                ' contains two label spans.
                InsertHelpNoteHTML("<span class=""textHelpLabel"">Update</span> only makes changes to the style record such as notes " &
                                   "and photos.  It will not make or save any changes to the style options " &
                                   "and design settings that you chose on the garment design screen " &
                                   "when drafting the patterns.  <span class=""textHelpLabel"">Update</span> does not save changes " &
                                   "made to the Yardage Details.  See Edit Patterns for details " &
                                "on making changes to the patterns.", sBodyText)

                InsertHelpNoteHTML("The Style Summary displayed on the Style Catalog page " &
                                   "DOES NOT contain the finished garment dimensions.  " &
                                   "The patterns must be drafted first using the desired " &
                                   "measurement chart before the garment dimensions can " &
                                   "be calculated.", sBodyText)

                ' Nine images follow, starting with the home-screen file from HomeScreens and then
                ' eight from lib, each with its caption set just before it.
                sImageName = sImagePath & "HomeScreens\StyleCatalogHome.png"
                sCaption = "Style Catalog on Library Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalog.png"
                sCaption = "Style Catalog"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogToolbar.png"
                sCaption = "Style Catalog Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogSummary.png"
                sCaption = "Style Catalog Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogPrintSummary.png"
                sCaption = "Style Catalog Print Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogPhotos.png"
                sCaption = "Style Catalog Photos"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogNotes.png"
                sCaption = "Style Catalog Description and Notes"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogPatternsToolbar.png"
                sCaption = "Patterns on Style Catalog Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "lib\StyleCatalogOpenedPatterns.png"
                sCaption = "Patterns Opened from Style Catalog"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Many keys from here on carry a two-letter command in parentheses, such as "Align
            ' (AL)", and the suffix must be included exactly; "Align" alone reaches Case Else.
            ' These drawing-tool pages take images from lib\PDS and never assign a caption, so
            ' each passes the empty caption.
            Case "Align (AL)"

                InsertHelpRow("Align (AL) rotates a piece to meet another piece.  " &
                              "It can be used to create collars and facings and to check the " &
                              "shape of curves and other pattern parts that must match.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to align and choose Align (AL) " &
                                            "from the Tools  menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first point on the selected objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second point on the selected objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first point on the target objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second point on the target objects.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Single image from the lib\PDS subfolder, placed with the empty caption.
                sImageName = sImagePath & "lib\PDS\align1.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Arc page: paragraph, four steps, one image.
            Case "Arc (AR)"

                InsertHelpRow("Arc (AR) creates a three point arc when the two end points " &
                                  "and a point along the arc are specified.  This object is used " &
                                  "to create armscye, neckline, waistline, and other precise curves.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Arc (AR) from the Create menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to place the start point for " &
                                              "the arc.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to place the " &
                                              "end point of the arc.  A rubberbanding arc will appear " &
                                              "to guide you in placing the mid point.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance for the arc mid point.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\arcs.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' No lead paragraph; the three-step list follows the heading directly.
            Case "Change Prop (CH)"

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To change the color, style, or width of existing " &
                                              "objects, select the desired objects to change and choose " &
                                              "Change Object Properties (CH) from the Utilities menu.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Check the box next to each property that you wish " &
                                              "to change to enable it.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Make the desired changes and press Apply.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\change.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Clicking page: paragraph and two bullets. It shares clicksnap.png with the Snapping
            ' page.
            Case "Clicking"

                InsertHelpRow("There is one concept essential to the successful use of " &
                              "the Pattern Design:  Clicking and Snapping.  Some commands " &
                              "require clicking on an object or anywhere inside the drawing " &
                              "screen and other commands require snapping to an existing point " &
                              "on the screen.  It is critical that these instructions be followed every time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Clicking is indicated when the program needs " &
                                              "input but finding an exact point is not critical.  ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To CLICK, Press down on the LEFT mouse button and then, " &
                                              "without dragging the mouse, let up the LEFT mouse button.  ", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Same file that the Snapping page places, so replacing it changes both.
                sImageName = sImagePath & "lib\PDS\clicksnap.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Paragraph and image only, with no bullet list.
            Case "Command Line"

                InsertHelpRow("Once a command has been selected, instructions for using " &
                                  "the command appear on the Command Line below the " &
                                  "top toolbar.  The Command Line will guide you through using " &
                                  "all of the Pattern Design commands.  " &
                                  "Watch the Command Line for instructions on when " &
                                  "to Click and when to Snap.", sBodyText)

                sImageName = sImagePath & "lib\PDS\cmdline.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Construction points page. The doubled quotes around x in the paragraph come out as
            ' single quote characters.
            Case "Construction Pts (CP)"

                InsertHelpRow("Construction points appear as a tiny ""x"" " &
                                  "on each object and do not print.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or " &
                                              "the location of the object on the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; " &
                                              "the start point, mid point, and end point of each arc; " &
                                              "the four corners of a rectangle; " &
                                              "the mid point of a circle, and one point on " &
                                              "the circumference of the circle.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The display of the Construction Points (CP) " &
                                              "can be turned off and on under the Utilities menu.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\cp1.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Direct distance entry page: the paragraph ends with a colon to introduce the five
            ' steps that follow.
            Case "Direct Distance Entry"

                InsertHelpRow("Direct distance entry allows you to draw, edit, and move " &
                              "objects to exact dimensions or locations.  To draw a line " &
                              "of a specific length using direct distance entry:", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Line (LI) from the Create menu and CLICK " &
                                               "or SNAP to place the first point.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Drag the mouse in the direction to draw the line.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "On the keyboard, type the desired length of the line " &
                                              "and press the ENTER key.  The length entered will appear on " &
                                              "the command line and the line will be drawn the specified length.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Direct distance entry will work the same way for " &
                                              "moving objects specific distances.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for direct " &
                                              "distance entry prompts in other tools.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\directdistance1.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Flip Horizontal page: paragraph, two steps, one image.
            Case "Flip Horizontal (FH)"

                InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects " &
                                  "right side up or upside down around a horizontal axis.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be flipped.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Flip Horizontal (FH) from the Tools menu " &
                                             "or the top toolbar.  The objects will be flipped up " &
                                             "side down or right side up around horizontal axis.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\fliph.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Flip Vertical counterpart. Its first bullet literal ends with two spaces, kept as
            ' written.
            Case "Flip Vertical (FV)"

                InsertHelpRow("Flip Vertical (FV) changes the orientation of objects " &
                              "from left to right or right to left around a vertical axis.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be flipped.  ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Flip Vertical (FV) from the Tools menu or " &
                                                  "the top toolbar.  The objects will be flipped left " &
                                                  "to right or right to left around a vertical axis.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\flipv.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Group page: paragraph, five bullets, one image. It shares groupobjects.png with the
            ' Ungroup page.
            Case "Group (GP)"

                InsertHelpRow("Group Objects (CTRL G) ""blocks"" groups of objects " &
                                  "so they act as one object. Group Objects also prepares patterns " &
                                  "so they can be moved around on the Print screen as a single unit " &
                                  "to increase printing efficiency.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be grouped.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Group Objects (CTRL G) from the " &
                               "Utilities menu or top toolbar. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The selected objects will be grouped and can be " &
                                           "moved around on the screen as one unit.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The construction points will disappear " &
                                           "when the pattern has been grouped successfully.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Grouped objects cannot be edited into " &
                                           "other shapes. Objects must be ungrouped before they " &
                                           "can be edited.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\groupobjects.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Intersect page: paragraph, four steps, a closing note and an image.
            Case "Intersect (IN)"

                InsertHelpRow("Intersect (IN) lengthens or shortens objects to meet " &
                                  "other objects.  The Intersect (IN) command only functions " &
                                  "on lines and arcs.  Intersect is useful for cleaning up " &
                                  "areas of the pattern where lines cross but are supposed " &
                                  "to end in a point or a T-shaped intersection.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Intersect (IN) command from " &
                              "the Tools menu or the top toolbar. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object to be trimmed or extended.  " &
                                             " CLICK directly on the object and not on a construction point.  " &
                                             "The side of the object clicked will be the side of the object " &
                                             "retained after Intersect.  ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object to trim or extend to. ", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The first object will be trimmed or extended " &
                                             "to the second object.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The note is placed after the list closes, so it follows the steps.
                InsertHelpNoteHTML(" Intersect does not function with the Parabola or Curve objects.", sBodyText)

                sImageName = sImagePath & "lib\PDS\intersect.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Two aliases; "Pan" reaches the same special-keys page. The paragraph is a short
            ' title line, not a sentence.
            Case "Keys", "Pan"

                InsertHelpRow("Special Keys", sBodyText)

                ' The note comes before the list, with no blank line between the two calls; the
                ' spacing in the source has no effect.
                InsertHelpNoteHTML(" See also the Help section on Touch Screen Mode.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Space Bar:</span>  To speed the editing process, press the Space Bar to repeat the last command.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Escape Key:</span>  Press the Escape key to indicate completion of a task or to abort a command.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Delete Key:</span>  Select objects to be erased and press the Delete key to remove them from the drawing.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Shift Key:</span>  Hold the Shift key down to select or deselect objects by CLICKING on them one at a time.  Objects will turn red as they become selected.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Alt Key:</span>  Hold the Alt key down and click and drag with the left mouse button to pan the screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Control Key:</span>  Hold the Control key down to draw a perfectly straight line.  The Control key constrains the cursor to move orthogonally (exactly horizontal or exactly vertical).  This is also referred to as ""Ortho"" mode.  In addition, you can use the built in ""trap angle"" to draw orthogonal lines.  As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\shiftkey.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Line page with no lead paragraph: three steps and one image.
            Case "Line (LI)"

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Line (LI) from the Create menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to place the first point.  A rubberbanding line will appear.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance for the second point.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\lines.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Measure page: two paragraphs and an image, with no list.
            Case "Measure"

                InsertHelpRow("Cameo provides three methods for measuring objects: " &
                            "the Command Line, Measure Distance (MS), and Measure Angle (MA). ", sBodyText)

                InsertHelpRow("The Command Line is the fastest way to measure.  Select one or more objects by " &
                              "CLICKING on them or dragging a selection window around them. Hold the Shift key down " &
                              "to select multiple objects. The lengths of all of the selected objects will be displayed " &
                              "on the command line.", sBodyText)

                sImageName = sImagePath & "lib\PDS\measure1.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Measure Angle page: paragraph, five steps, one image.
            Case "Measure Angle (MA)"

                InsertHelpRow("Measure Angle (MA) determines the angle between two lines " &
                        "and reports the result.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Measure Angle (MA) command from " &
                            "the Measure menu or side toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the vertex of the angle (point where two lines " &
                            "intersect or meet at a point; often the point of a dart.)  " &
                            "A rubberbanding line connects the starting point to the current cursor location.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first end point.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the second end point.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The angle is displayed in the Measure Angle docker.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\measure2.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Measure Distance page with no lead paragraph: two steps and an image.
            Case "Measure Distance (MS)"

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measure Distance from the Measures menu.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to each point to measure.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\measure4.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Move Objects page with no lead paragraph: five steps and one image.
            Case "Move Objects"

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To move objects, select the objects to move.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The cursor style will change to look like four arrows " &
                                       "pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK or SNAP to a point on any of the objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Drag the mouse in the direction to move the selected objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to move the objects.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\moveobjects.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Move Point page, the only page here with two separate bullet lists. Each list has
            ' its own H3 heading and its own Create/End pair.
            Case "Move Point (MP)"

                InsertHelpRow("Move Point (MP) moves a point on an object to a new location " &
                                  "changing the size or shape of the objects that are defined by that point.", sBodyText)

                ' The first sub-heading comes before the first list.
                InsertHelpH3("To move one point on one object:", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Move Point (MP) command from the Tools " &
                                             "menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK on the object containing the point to be moved.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the point to be moved.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP or ENTER a distance to set the " &
                                             "point in the new location.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The second H3 follows the first list's close, and a new list is opened after it
                ' rather than reusing the first one.
                InsertHelpH3("To move a point shared by two or more objects:", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the Move Point (MP) command from the Tools " &
                                             "menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the point shared by two or more " &
                                             "objects to be moved.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "After the points are selected, all objects with " &
                                           "points at the location defined in step 2 will drag with the " &
                                           "cursor to provide a dynamic preview of the objects.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "CLICK, SNAP, or ENTER a distance to set the " &
                                           "points in a new location. The point is moved to the new " &
                                           "location and the size and/or shape of the selected " &
                                           "objects are changed.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\mp1.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Open Files page: paragraph, three steps, one image.
            Case "Open Files (FO)"

                InsertHelpRow("To open existing Pattern Design files, " &
                                  "choose Open (CTRL O) or Merge (FM) from " &
                                  "the File menu.  The Open command clears " &
                                  "the current drawing window before opening " &
                                  "the selected file.  The Merge command " &
                                  "retains the objects in the current drawing " &
                                  "and adds the selected file to existing objects.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "If necessary, change the path and drive to locate " &
                                             "the file you wish to open and then select the desired " &
                                             "file to open.  A preview will appear in the preview window.", sBodyText)

                ' The doubled quotes put the checkbox label in real double quote characters in the
                ' output.
                AppendBulletItemHTMLArrow(GetArrowColor, "Uncheck the ""Ungroup All Patterns"" box " &
                                             "if you do not wish to ungroup the patterns when " &
                                             "they are opened onto the Pattern Design drawing screen.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the file name from the list box and " &
                                             "press Open.  The dialog box closes and the selected file opens.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "lib\PDS\openfile.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Ortho Mode page: one long paragraph and an image. It shares orthomode.png with Trap
            ' Angle.
            Case "Ortho Mode"

                InsertHelpRow("Ortho Mode is the ability to draw a line exactly horizontal " &
                                  "or exactly vertical.  Hold the Control key down to draw a perfectly straight " &
                                  "line.  The Control key constrains the cursor to move orthogonally " &
                                  "(exactly horizontal or exactly vertical).  In addition, you can use " &
                                  "the built in ""trap angle"" to draw orthogonal lines.  As the cursor gets " &
                                  "close to 0, 90,180, or 270 degrees, it will ""snap"" " &
                                  "exactly horizontal or vertical.", sBodyText)

                sImageName = sImagePath & "lib\PDS\orthomode.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Select Objects page: paragraph, four bullets, then a second paragraph after the list
            ' closes.
            Case "Select Objects"

                InsertHelpRow("To edit objects, they must first be selected.  Selecting " &
                                  "the correct objects is critical to obtaining the desired " &
                                  "results. Selection commands are found on the Select menu or side toolbar.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The Selection Arrow is the default mode for the " &
                                             "Pattern Design.  Select objects one at a time by CLICKING " &
                                             "on them with the LEFT mouse button or several at once " &
                                             "by dragging a selection window around a group of objects.  " &
                                             "When the objects are selected, they will change to the color RED.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select All (SA) selects all visible objects in the drawing.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select Crossing (SC) selects all visible objects " &
                                             "inside or touching a user-drawn rectangle.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select by Color selects all objects " &
                                             "the same color as the first selected object.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' A paragraph placed after the list, so it reads as a follow-up to the bullets
                ' rather than as a bullet.
                InsertHelpRow("It is sometimes easier to select a larger set of objects " &
                                  "and then deselect unwanted objects than it is to avoid " &
                                  "selecting unwanted objects in the first place.   " &
                                  "Use the Shift key and click with the left mouse " &
                                  "button to build selection sets. To deselect objects, " &
                                  "hold down the Shift key and click on the object with " &
                                  "the Left mouse button.", sBodyText)

                sImageName = sImagePath & "lib\PDS\selectwindow.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Snapping page, the counterpart of Clicking. The lead paragraph repeats the Clicking
            ' text as a separate literal.
            Case "Snapping"

                InsertHelpRow("There is one concept essential to the successful use of " &
                              "the Pattern Design:  Clicking and Snapping.  Some commands " &
                              "require clicking on an object or anywhere inside the drawing " &
                              "screen and other commands require snapping to an " &
                              "existing point on the screen.  It is critical that these instructions " &
                              "be followed every time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Snapping is indicated when an exact location " &
                                            "or point is required to execute the command.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To SNAP, move the cursor near the object or " &
                                           "point and press down on the RIGHT mouse button and " &
                                           "then let up the RIGHT mouse button.  The right mouse button " &
                                           "has been programmed with the Snap to Nearest Point command.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on " &
                                              "when to Click and when to Snap.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Same clicksnap.png as on the Clicking page, again with the empty caption.
                sImageName = sImagePath & "lib\PDS\clicksnap.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Trap Angle page: paragraph and the shared orthomode.png image.
            Case "Trap Angle"

                InsertHelpRow("The trap angle is a built in function to aid in drawing exactly " &
                                      "horizontal or exactly vertical lines (also known as Ortho Mode). " &
                                      " As the cursor gets close to 0, 90,180, or 270 degrees, " &
                                      "it will ""snap"" exactly horizontal or vertical.  " &
                                      "You can also hold the Control key down to constrain the cursor " &
                                      "to Ortho Mode.", sBodyText)

                sImageName = sImagePath & "lib\PDS\orthomode.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Ungroup page: paragraph, four steps, and the same groupobjects.png as the Group
            ' page.
            Case "Ungroup (GX)"

                InsertHelpRow("UnGroup Objects (CTRL U) is used to break apart patterns " &
                                  "that have been grouped so they can be edited.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Select the grouped objects to be ungrouped.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the UnGroup Objects (CTRL U) command from the " &
                                              "Utilities menu or top toolbar.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "The objects will be ungrouped and ready for editing.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "If the Construction Points are on and grouped " &
                                              "objects are ungrouped, you will now see the Construction Points.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Shared with the Group page, so one file serves both.
                sImageName = sImagePath & "lib\PDS\groupobjects.png"
                PlaceHelpImageBelow(sImageName, sCaption)


            ' Two aliases, "Zoom All (ZA)" and "Zoom Window (ZW)", share one page listing five
            ' zoom commands.
            Case "Zoom All (ZA)", "Zoom Window (ZW)"

                InsertHelpRow("Zooms provide the ability to view the entire drawing at its " &
                            "maximum magnification or some smaller portion of the drawing.  " &
                            "This allows precise editing.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All (ZA) makes the entire drawing appear on " &
                                             "the screen at its largest magnification.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window (ZW) allows you to drag a window " &
                                             "around an area to magnify its contents.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom In (ZI) enlarges the image size.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Out (ZO) reduces the image size.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Selected (ZS) zooms selected objects to " &
                                              "their largest magnification.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The last keyed image, from lib\PDS, placed with the empty caption.
                sImageName = sImagePath & "lib\PDS\zoom.png"
                PlaceHelpImageBelow(sImageName, sCaption)

            ' Reached by any key not listed, including keys that differ only in spacing or lack a
            ' command suffix. The output is the heading from the top, a centered prompt and a
            ' default image.
            Case Else

                ' A centered-line helper is used here instead of a paragraph row, so the prompt is
                ' handed over differently from topic text.
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)

                sImageName = sImagePath & "lib\CameoHome.png"
                ' Passes a literal empty caption instead of sCaption, so the result does not
                ' depend on the reset at the top.
                PlaceHelpImageBelow(sImageName, "")


        End Select

    End Sub

End Module
