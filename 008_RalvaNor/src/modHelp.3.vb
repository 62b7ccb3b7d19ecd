' Builds the HTML help page for the Style Manager topics (style sheets, pattern sheets, materials,
' vendors and their sub-topics) by appending rows to a caller-supplied body string. The one
' routine writes a heading from the requested item, then picks a Select Case branch. Each branch
' appends text rows, headings, notes and arrow-bulleted lists through shared helper routines, and
' sets the module-level image name and caption. The final image is placed after the Select, so
' each branch only leaves the last image's name and caption in those shared fields. Any earlier
' images in a branch are placed inside that branch.
Partial Module modHelp

#Region "Help"
    ''' <summary>
    ''' Appends the help content for sHelpItem to sBodyText, which is passed ByRef and never cleared
    ''' here, so the caller's string keeps growing across helper calls. Content order is fixed: H1
    ''' heading, then the branch's rows, lists and in-branch images, then one final image from the
    ''' closing PlaceHelpImageBelow call. The image routine is given only a name and caption and
    ''' never sBodyText. Image choice therefore travels through the shared sImageName and sCaption
    ''' fields rather than through the body string.
    ''' </summary>
    Friend Sub GetStyleMgrHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' These are shared module fields, cleared here so values left by a previous help item are
        ' not carried into this one. Every branch below assigns sImageName again before the final
        ' placement.
        sImageName = ""
        sCaption = ""
        ' The heading is written before the Select Case, so even an item that matches no label
        ' gets its own text as a heading, followed by the Case Else prompt.
        InsertHelpH1(sHelpItem, sBodyText)

        ' An item must equal one of the Case strings to select a branch. Several branches accept
        ' two labels, such as "Patterns" and "Style Sheet Patterns", so either name produces the
        ' same page. Anything else falls through to Case Else.
        Select Case sHelpItem
            Case "Style Manager"
                ' In this branch the image is chosen before the text. It is not placed until the
                ' call after End Select, so it still appears below the bullet list that follows.
                sImageName = sImagePath & "StyleMgr\StyleMgrSs.png"
                sCaption = "Style Manager on the Cameo Home Screen"
                ' The two literals are joined with & and a line continuation, so they form one
                ' paragraph passed as a single row.
                InsertHelpRow("The Cameo Home screen provides links to all Style Manager functions.  " &
                                "To access a desired feature, simply click on it on the Home screen.", sBodyText)
                ' Each CreateBulletListRowHTML in this method is paired with an
                ' EndBulletListRowHTML later in the same branch. The arrow items between them must
                ' stay inside that pair. sColSpan is a shared field passed unchanged to every list
                ' opened here.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Inside a VB string literal, a doubled quote yields one quote character, so the
                ' class attribute value reaches the HTML quoted. Each item also fetches its arrow
                ' color from GetArrowColor at call time.
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Style Sheets:</span> launches the Create/Edit Style Sheet screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Pattern Sheets:</span> launches the Create/Edit Pattern Sheet screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Materials and Vendors:</span> launches the Create/Edit Materials and Vendors screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Specification Sheets:</span> launches the Create/Edit Specification, Sewing Specification, and Costing screens.", sBodyText)
                ' Closes the list opened above. Anything appended after this sits outside the
                ' bulleted row.
                EndBulletListRowHTML(sBodyText)

            ' For "Style Sheets" the body receives, in order: an intro row, an H2, a row, a 9-item
            ' field list, a second H2, and a 14-item step list. Then StyleSheetHomeHome.png is
            ' placed inside the branch, and StyleSheet.png is left for the final call. The page
            ' therefore shows two images, the home-screen one first.
            Case "Style Sheets"
                InsertHelpRow("Style Sheets are used to create and track styles throughout the Cameo system. " &
                              "Style sheets are REQUIRED for Made to Fit, Grading, and Marker Layout.", sBodyText)
                ' InsertHelpH2 is used here for a sentence-length instruction rather than a short
                ' title, so it renders as a sub-heading between the intro rows.
                InsertHelpH2("Style Sheets must be created first</strong> before Pattern Sheets and Spec Sheets can be created and before Made to Fit, Grading, and Marker Layout can be used.", sBodyText)
                InsertHelpRow("The following information can be entered and tracked via a style sheet.  <strong>Asterisks denote required fields.</strong>", sBodyText)

                ' Fields wrapped in strong tags are the required ones, matching the asterisk
                ' convention described in the row above. There are four of them: style number,
                ' body type, garment type and season.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Style Number*</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Style Name", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Body Type*</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Garment Type*</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Season*</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Date Created", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Description", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Milestones", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Color Palette", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' A second H2 introduces the step list. It stays outside the first list, which was
                ' already closed.
                InsertHelpH2("To create a Style Sheet, choose Style Sheets on the Cameo Home screen.  Enter and save the required information.  Enter any optional information as desired.", sBodyText)
                ' This list holds the 14 steps for creating, editing, deleting, printing and
                ' reporting a style sheet. The order of the Append calls is the order readers see.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired views. You can choose to view All Styles, Active Styles Only, or styles filtered by a date range, garment type, and season.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the style information. Fields with asterisks are required. Required fields include: style number, body type, season, and garment type.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Garment Type from the drop down box. Garment type selection is critical to Made to Fit and Measurement Grading. See the Garment Types topic for details.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "A color palette may be developed and saved with the Style Sheet. Information typed into the Colors field will be replaced if a color palette is chosen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "A sketch and technical drawing may be added if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save to save the Style Sheet and add it to the list box on the left.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To edit an existing Style Sheet, select it from the list box on the left and press Open. Make any desired changes and press Save.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press New to clear the Styles Sheet screen. This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To delete an existing Style Sheet, select the style number of the Style Sheet to delete and press Delete. Deleting a Style Sheet removes the style number from the database and removes the connection to the pattern files created for the style number. The original patterns are not deleted and can be added to subsequent Style Sheets. This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To print the Style Sheet, press Print on the toolbar. The Style Sheet will open in the Print Preview Window. Make any desired print settings and press Print to send the document to your printer.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To create a style report, press Report on the toolbar. The selected style sheet can be saved in the RPT, PDF, or DOCX formats. The report can be edited using the built in Report Editor functions. Save the report to the desired file format.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "You can also set styles as active or inactive and choose to only display active styles in the styles list. Style numbers set as inactive are NOT deleted from the sytem. To deactivate a style, open the style and uncheck the Style Active box. Press Save. The style number will only be displayed if all styles are selected in the style view. When Show All Styles is selected as the view, active styles will be designated by a green check mark and inactive styles will be designated by a red X.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Milestones completed through the Cameo system will also be displayed on this screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Done to return to the Home screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' This first image is placed right away, so it lands after both lists. The fields
                ' are then overwritten with the second image, which the call after End Select
                ' places last.
                sImageName = sImagePath & "StyleMgr\StyleSheetHomeHome.png"
                sCaption = "Style Sheets on Cameo Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Not placed here. Leaving it in sImageName and sCaption hands it to the final
                ' PlaceHelpImageBelow call.
                sImageName = sImagePath & "StyleMgr\StyleSheet.png"
                sCaption = "Style Sheets Screen"

            ' A single image is chosen up front. The text and 4-item list are appended, then the
            ' final call places the sketch image beneath them.
            Case "Sketches"
                sImageName = sImagePath & "StyleMgr\StyleSheetSketch.png"
                sCaption = "Fashion Sketch"
                InsertHelpRow("Fashion sketches can be saved with the Style Sheet.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fashion sketches can be created in any art program such as Corel Draw or Adobe Illustrator.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "File formats include the Windows bitmap (.BMP), JPEG (.JPG) and png (.PNG) formats.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Open button on the Sketches tab to select the desired image.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To remove a sketch, press the Clear button on the Sketches tab.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Color Palettes follows the two-image pattern: an intro row and an 8-item list, then
            ' ColorsButton.png placed inside the branch. ColorPalettes.png is left for the final
            ' call, so the button image comes before the palette screen image.
            Case "Color Palettes"
                InsertHelpRow("Color palettes can be created for any style and displayed on the style sheet.  " &
                                "Color palette are saved separately from the Style Sheet.  If a Style Sheet is deleted, the Color Palette will still exist and may be chosen for another Style Sheet.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Colors button on the Style Sheets screen to create a color palette.  " &
                                                           "The Color Palettes screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for the color palette.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the number of colors.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the color from the drop down box for each color.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a color code and color name for each color.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Save button to save the color palette.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Done to add the selected color palette to the Style Sheet.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Cancel button to leave Color Palettes without adding a palette to the Style Sheet.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Placed immediately, so it sits directly under the list and above the image set
                ' next.
                sImageName = sImagePath & "StyleMgr\ColorsButton.png"
                sCaption = "Colors Button on Style Sheet Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Overwrites the fields just used. The closing call after End Select places this
                ' image.
                sImageName = sImagePath & "StyleMgr\ColorPalettes.png"
                sCaption = "Color Palettes"

            ' One image set first and placed after the 4-item list by the final call.
            Case "Schedules"
                sImageName = sImagePath & "StyleMgr\StyleSheetSchedules.png"
                sCaption = "Style Schedule"
                InsertHelpRow("Relevant target and completion dates can be tracked for each style.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Schedule tab to add schedule items to the style sheet.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Both target dates for completion of key processes and the actual completion dates can be tracked as well as the personnel responsible for each milestone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Milestone names can also be edited as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Date tracking is NOT required for Cameo to function correctly.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two labels share this branch, so both item names give the same page and the same
            ' single image.
            Case "Patterns", "Style Sheet Patterns"
                sImageName = sImagePath & "StyleMgr\StyleSheetPatterns.png"
                sCaption = "Patterns on Style Sheet Screen"
                InsertHelpRow("If a pattern sheet has been created and saved for the style, you can view the patterns associated with the style by loading the desired style number and clicking on the Patterns tab.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Patterns tab on the Style Sheet.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The associated patterns and pattern details will be displayed.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Both "Overview" and "Styles Overview" reach this branch. It appends a row and a
            ' 5-item list, places the toolbar button image inside the branch, and leaves the
            ' overview screen image for the final call.
            Case "Overview", "Styles Overview"
                InsertHelpRow("Overview provides a spreadsheet view of all styles in the program.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To open the Overview screen, press Overview on the Style Sheet toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The overview can be printed or exported to a report in the RPT, DOCX, and PDF file formats.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Report on the Overview toolbar to create the report.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The Overview can be edited using the built in Report Editor functions.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Save the Overview report to the desired file format.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "StyleMgr\StyleSheetOverviewButton.png"
                sCaption = "Overview Button on Style Sheet Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "StyleMgr\StyleSheetOverview.png"
                sCaption = "Styles Overview"

            ' The image is set first but placed at the end. The note is appended before the list,
            ' so readers see the editing restriction ahead of the bullet points.
            Case "Pattern Sheets"
                sImageName = sImagePath & "StyleMgr\PatternSheetHome.png"
                sCaption = "Pattern Sheets on Cameo Home Screen"
                InsertHelpRow("The Style Manager provides a mechanism for setting up pattern information necessary for Made to Fit, Grading, and Marker Layout to function.", sBodyText)
                ' InsertHelpNoteHTML is a separate helper from InsertHelpRow, so this text goes
                ' through the note formatting rather than a plain row.
                InsertHelpNoteHTML("Patterns added to a pattern sheet CANNOT be edited.  To edit patterns for a pattern sheet, delete the Pattern Sheet, edit in Pattern Design and remake the Pattern Sheet.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "In Style Manager you can create, edit, copy, and delete Pattern Sheets.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>A Style Sheet must first be created in the Style Manager and patterns must exist prior to creating a Pattern Sheet.</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkred""><strong>NOTE:  </span>Once a pattern sheet has been create and saved for a style, you can make changes to the pattern information saved for the patterns but you cannot add or delete patterns for an existing pattern sheet.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' One image is set first. An intro row and a 6-item list follow, and the final call
            ' places the setup screen image after them.
            Case "Setup", "Pattern Sheet Setup"
                sImageName = sImagePath & "StyleMgr\PatternSheetSetup.png"
                sCaption = "Pattern Sheet Setup"
                InsertHelpRow("To create a pattern sheet, select Pattern Sheets from the Style Manager Home screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "A list of Style Sheets will appear in the list box  You can change the list of styles by selecting the desired view options.  If a Pattern Sheet has already been created for a style number, a blue plus sign will appear next to the style number.  If a pattern sheet has not been saved for the style, a red minus sign will appear next to the style number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the Style Sheet for which to create the Pattern Sheet.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Next button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If an existing Pattern Sheet was selected, the patterns will open onto the Select Patterns screen and the Open and Delete buttons will be disabled.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If no Pattern Sheet exists, the Select Patterns screen will open with a blank drawing window.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkred""><strong>NOTE:  </span>You can make changes to the pattern information saved for the patterns in the pattern sheet but you cannot add or delete patterns for an existing pattern sheet.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' This branch has no intro row, so the 8-item list follows the H1 heading directly.
            ' PatternSheetOpen.png is placed inside the branch, and PatternSheetAdd.png is left
            ' for the final call.
            Case "Adding Patterns", "Pattern Sheet Add Patterns"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Open button to show the Add Files screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to the location of the desired file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "As you select valid pattern files, they will appear in the drawing window on the right.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To add all of the patterns in the file, press the Add button or drag a selection window around each desired pattern piece and then press the Add button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Continue adding patterns as described above until the set is complete.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If you intend to grade these pattern pieces, space them apart from each other to allow for the graded nest.  To move the patterns apart, drag a selection window around a pattern, SNAP with the right mouse button to a point on the pattern, drag the mouse in the direction to move the pattern and CLICK down with the left mouse button to set it in its' new location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">NOTE: </span>Patterns must NOT be grouped prior to creating the pattern sheet. The only objects that should be grouped in the file are those comprising any pattern marking symbols. If patterns are grouped, reopen the file in Pattern Design, ungroup each pattern and resave the file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Next button when the pattern file is complete.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The browse image is placed as soon as the list is closed. The fields are then
                ' reused for the second image.
                sImageName = sImagePath & "StyleMgr\PatternSheetOpen.png"
                sCaption = "Browse to Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Held in the shared fields until the call after End Select places it.
                sImageName = sImagePath & "StyleMgr\PatternSheetAdd.png"
                sCaption = "Add Patterns Screen"

            ' Order here is intro row, 11-item list, then a note appended after the list is
            ' closed. The image chosen at the top of the branch is placed last, below the note.
            Case "Pattern Information"
                sImageName = sImagePath & "StyleMgr\PatternSheet.png"
                sCaption = "Pattern Information"
                InsertHelpRow("Specific types of information must be associated with each pattern for Made to Fit, Grading, and Marker Layout to function.  The Pattern Information screen collects and saves that information.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the total number of patterns in the drawing window and press the Set Quantity button to the left of the number of patterns box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Drag a selection window around the first pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for the selected pattern in the Pattern Name box.  Each pattern in the style must have a unique name.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the most appropriate pattern type for the selected pattern from the drop down list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the side of the body for which the pattern was made.  This selection will be used in Made to Fit and Grading.  See the chapters on Made to Fit and Grading for a discussion of body side and pattern arrangement.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If a pattern has darts, select the number of each dart type from the drop down box next to the corresponding dart type.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkred""><strong>NOTE:  </span>Double ended darts at the waist of a garment are considered as both a dart above the waist and a dart below the waist.  Princess seams are also considered darts.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Apply button once you have entered the information for the selected pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select each pattern one by one, enter the information and press Apply.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Change button to make changes to the information listed.  First, select the name of the pattern in the list box, enter the new information, then press Change.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Save button when you have completed the information for all patterns on the screen. ", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Appended after EndBulletListRowHTML, so the note sits outside the list and above
                ' the final image.
                InsertHelpNoteHTML("Review the Learning Cameo article and watch the video on Determining Side of the Body", sBodyText)

            ' Two labels select this branch. It appends three plain rows and no list, so the final
            ' call places the home-screen image directly under the third row.
            Case "Materials Sheets", "Materials"
                sImageName = sImagePath & "StyleMgr\CameoMaterialsHome.png"
                sCaption = "Materials Sheets on Cameo Home Screen"
                InsertHelpRow("Materials Sheets stores data related to fabrics, notions, trims, and vendor purchasing information.  " &
                                "Material Sheets are required for Marker Layout to function.  All active material sheets will appear in Marker Layout Material Setup.", sBodyText)
                InsertHelpRow("Purchasing information on price and units is necessary for developing cost sheets. " &
                              "Purchase information will be available on the Cost Sheet screen.", sBodyText)
                InsertHelpRow("Materials Sheets and Vendor Records can be accessed from the Cameo Home screen.", sBodyText)


            ' Two labels select this branch. It appends an intro row and a 7-item list, places
            ' MaterialSheet.png inside the branch, and leaves MaterialsReport.png for the final
            ' call.
            Case "Create/Edit Materials", "Materials - Create/Edit"
                InsertHelpRow("To create a material or vendor record, choose Materials Sheets from the Cameo Home Screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the desired information.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Items with an asterisk are required.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fabric width and spread type are used in Marker Layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Price per unit is used in developing Cost Sheets.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Print button to open the Material Sheet in the Print Preview window to print it.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Report button to open the Material Sheet in the Report Editor.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Save button to create and save the material record.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Placed immediately under the list. The fields are then reused for the report
                ' image.
                sImageName = sImagePath & "StyleMgr\MaterialSheet.png"
                sCaption = "Material Sheet"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The final call after End Select places this image.
                sImageName = sImagePath & "StyleMgr\MaterialsReport.png"
                sCaption = "Materials Report"

            ' Swatches has no intro row, only a 3-item list under the heading. The swatch image
            ' chosen first is placed after that list by the final call.
            Case "Swatches"
                sImageName = sImagePath & "StyleMgr\Swatch1.png"
                sCaption = "Material Swatch"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To add a swatch, press the Open button on the Swatches tab.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to location of the desired file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Windows .bmp, .png, and .jpg file formats can be opened.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two labels select this branch. It appends an intro row and a 10-item list, places
            ' Stripes2.png inside the branch, and leaves Stripes1.png for the final call. The add
            ' screen therefore appears before the create screen.
            Case "Stripes/Plaids", "Stripes/Plaids - Creating"
                InsertHelpRow("Stripes and plaids can be created and associated with a material record.  " &
                                "The stripe or plaid can be used in Marker Layout as a guide for placing patterns.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To create a stripe or plaid, press the Open button on the Stripe/Plaid tab.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for the stripe/plaid in the text box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "View the fabric open on the table with the cut edge at the top and bottom and the selvage edges at the right and left.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the width of one repeat measured from the left selvage edge of the fabric.  Include the selvage in the measurement.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the length of one repeat measured from the top cut edge of the fabric.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the appropriate values in the Vertical and Horizontal Setups.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Carefully measure the major vertical and horizontal stripes.  Measure each vertical stripe from the LEFT selvage edge.  Measure each horizontal stripe from the TOP cut edge.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Measure the least number of stripes needed to create the representation.  The greater the number of stripes the more busy and more difficult it will be to see the patterns on the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To see a preview, press the Preview button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To add the new Stripe/Plaid  to the database, press the Save button.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Placed right after the list, before the fields are reassigned for the second
                ' image.
                sImageName = sImagePath & "StyleMgr\Stripes2.png"
                sCaption = "Add Stripe/Plaid"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Left for the final PlaceHelpImageBelow after End Select.
                sImageName = sImagePath & "StyleMgr\Stripes1.png"
                sCaption = "Create Stripe/Plaid"

            ' Vendors is the only branch in this method that places two images inside the branch.
            ' The page ends with three images in order: the button, the vendors screen, then the
            ' report, which the final call places.
            Case "Vendors"
                InsertHelpRow("Vendor purchasing information can be entered and stored.  Vendor information is not required for Cameo to function.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To add a vendor, press the Vendor button next to the Vendors drop down box on the Materials Sheets screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the desired vendor information.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save to save the record.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "All active vendor records will appear in the Vendors drop down box on the Materials Shets screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' The first of three images, placed directly after the 4-item list.
                sImageName = sImagePath & "StyleMgr\Vendors1.png"
                sCaption = "Vendors Button on Materials Sheet Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The second image, also placed inside the branch. The fields are then overwritten
                ' again for the third.
                sImageName = sImagePath & "StyleMgr\Vendors2.png"
                sCaption = "Vendors Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The last image is not placed here. It waits for the closing call after End
                ' Select.
                sImageName = sImagePath & "StyleMgr\VendorsReport.png"
                sCaption = "Vendor Report"

            ' Reached by any item that matches no label. The heading written before the Select
            ' still shows that item's text above this prompt line.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                sImageName = sImagePath & "CameoWelcome.png"
                ' The caption is set to empty explicitly, so the welcome image is placed with no
                ' caption text.
                sCaption = ""
        End Select

        ' This one call after the Select places whichever image the chosen branch left in the
        ' shared fields. Every branch assigns sImageName before reaching it, so removing this line
        ' would drop the last image from each page.
        PlaceHelpImageBelow(sImageName, sCaption)
    End Sub

#End Region

End Module
