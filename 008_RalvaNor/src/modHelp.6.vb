' Builds the help page for one grading topic by appending HTML to a string owned by the caller and
' choosing the screenshots that go with it. A heading is written first from the topic name, then a
' Select Case picks that topic's paragraphs, bullet lists and notes, all emitted through shared
' HTML helper routines in the order they are called. Images go through the module-level sImageName
' and sCaption fields: a topic places its earlier images itself but leaves its last one in those
' fields for the single placement call after End Select. A name that matches no Case gets a prompt
' and a welcome image instead.
Partial Module modHelp
    ''' <summary>
    ''' sHelpItem is compared as a whole string against the Case labels, so callers must pass the
    ''' exact topic title. sBodyText is ByRef and is only ever appended to, through the helper
    ''' calls, so markup the caller already holds stays in front of this page and the caller sees
    ''' the grown string on return.
    ''' </summary>
    Friend Sub GetGRDHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' The two image fields are module-level, so their values outlive each call. Clearing them
        ' here means a topic that assigns no picture cannot hand the previous topic's image and
        ' caption to the placement call at the end of the routine.
        sImageName = ""
        sCaption = ""
        
        ' The heading is written before the topic switch, so every page starts with the requested
        ' name as its title. This includes an unrecognised name: Case Else then adds only a prompt
        ' and a default image beneath that heading.
        modHelpHTML.InsertHelpH1(sHelpItem, sBodyText)
        ' A Case may list several labels that share one body, so aliases such as "Measurement
        ' Method" and "Measurement Grading" produce identical pages. Adding a new alias only needs
        ' another label on an existing Case, while a new topic needs its own Case that ends by
        ' leaving its last image in the two fields.
        Select Case sHelpItem
            Case "Grading"
                ' InsertHelpRow adds one paragraph row per call. Rows appear in the order of the
                ' calls, so reordering these statements reorders the page.
                InsertHelpRow("Grading is the process used to stretch or shrink a sample size pattern to create another size.  The Cameo Apparel Software System provides three methods for grading patterns - Measurement, Coordinate, and Point.", sBodyText)
                ' Paths are formed by appending a subfolder and file name straight onto sImagePath
                ' with no separator added. sImagePath must therefore already end in a backslash
                ' for "GRD\GRDHome.png" to resolve inside the image folder.
                sImageName = sImagePath & "GRD\GRDHome.png"
                sCaption = "Grading on the Cameo Home Screen"
                ' An image placed inside a Case lands at that point in the output, here right
                ' after the introductory paragraph. The same two fields are then reused for the
                ' next picture, so each placement has to happen before the fields are overwritten.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "HomeScreens\GRDHome.png"
                sCaption = "Grading Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' This third image is assigned but not placed here. It stays in the fields for the
                ' shared PlaceHelpImageBelow after End Select, so the page ends with three images:
                ' two placed within the Case and this one at the end.
                sImageName = sImagePath & "GRD\GRD1a.png"
                sCaption = "Graded Patterns"

            Case "Grading Methods"
                ' The image is set before any text, yet it still appears below all four
                ' paragraphs. Nothing in this Case places it; only the call after End Select does.
                ' Moving these two assignments anywhere inside the Case leaves the output
                ' unchanged.
                sImageName = sImagePath & "GRD\GradingMethods.png"
                sCaption = "Grading Methods"
                ' Each method paragraph opens with an inline span carrying the textHelpLabel
                ' class. The doubled quotes are VB's escape for a quote inside a string literal,
                ' so the emitted HTML gets ordinary quoted attribute values.
                InsertHelpRow("<span class=""textHelpLabel"">Measurement Grading</span> is the easiest and fastest method.  It does not require grading skills only the abilty to take accurate body measurements.  Most garments can be successfully graded using the Measurement Grading method.  Garments that have been changed dramatically from the basic slopers or body blocks such as historic garments or undergarments such as bras will be difficult to grade using the Measurement Grading method.", sBodyText)
                ' InsertHelpNoteHTML emits a separately styled note row rather than a plain
                ' paragraph. Because calls are emitted in order, the note sits between the
                ' Measurement and Coordinate paragraphs, directly under the method it qualifies.
                InsertHelpNoteHTML(" Due to the fact that you must have a set of body measurements that fit the sample pattern, patterns found in historic costume books cannot be used as is.  You must first make the patterns to fit a physical body or dress form so that measurements can be taken for the body or dress form.  This is also true for full-size stock patterns.  You must have access to the body measurements the patterns fit to use those patterns in Measurement Grading.", sBodyText)
                InsertHelpRow("<span class=""textHelpLabel"">Coordinate Grading</span> is more difficult to understand and does require grading skills and practice.  It is the far more flexible method and can be used to grade any pattern shape once a coordinate grade rule table has been developed.", sBodyText)
                InsertHelpRow("<span class=""textHelpLabel"">Point Grading</span> also uses X/Y coordinates to grade patterns and does require grading skill.  The point grade method works in conjunction with Coordinate Grading to help develop grade rules for unusual pattern shapes.", sBodyText)

            Case "Grading Tasks"
                ' The image name is cleared again even though the reset at the top already did so.
                ' As a result, no picture file is named for this topic when the final placement
                ' runs.
                sImageName = ""
                InsertHelpRow("The following tasks must be completed to grade a pattern using any of the grading methods:", sBodyText)
                ' CreateBulletListRowHTML opens a list row whose width comes from the shared
                ' sColSpan. Every open in this routine is paired with an EndBulletListRowHTML in
                ' the same Case, which keeps the list markup balanced before the next paragraph,
                ' image or topic.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is evaluated once per bullet rather than cached in a local. Each
                ' item is passed the value it returns at that moment, and the item text is passed
                ' through as is, so it may carry inline HTML.
                AppendBulletItemHTMLArrow(GetArrowColor, "Create the base size patterns in Pattern Design, the Fit Garments module, or one of the Pattern Libraries.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Arrange the patterns on screen as described in Help and save the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a Style Sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a Pattern Sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a size range to include each size and the base size for the range.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a Size Table for Measurement Grading and enter the measurements or create a Grade Rule Table for Coordinate or Point Grading and enter the grade rules.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Attach tags or rules to each pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grade the patterns into a nest of sizes.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Edit patterns, if necessary.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Add pattern labels, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Save the final pattern set.", sBodyText)
                ' Closing the list here ends this topic's body. The only output left comes from
                ' the placement call after End Select, which receives the empty image name set
                ' above.
                EndBulletListRowHTML(sBodyText)

            Case "Size Ranges"
                ' The limits and examples in this paragraph, such as the number of sizes per
                ' range, are help text only. Nothing in this routine checks or enforces them.
                InsertHelpRow("The first step in using the any grading method is to create the size ranges used by your company.  Size ranges can be any desired format such as 2, 4, 6, 8 10 or S, M, L, XL.  You can enter up to 20 sizes per size range.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Grading from the Cameo System Manager.  The Grading screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Size Ranges from the Grading screen.  The Set Size Ranges screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the Body Type - women, men or children.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a unique size range name such as Misses or Boys.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the base or sample size for the size range.  We recommend a base or sample size that is in the middle of the complete range of sizes.  See Accuracy in Grading for an explanation.", sBodyText)
                ' vbTab is concatenated into the middle of the item text, so the generated HTML
                ' carries a literal tab character between the two sentences.
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the complete size range produced.  Use the tab key to move between the boxes.  Sizes must be entered in a row and not a column.  " & vbTab & "We recommend a range of five sizes-- the base size, two smaller sizes, and two larger sizes.  See Accuracy in Grading for details.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To set the line color for the graded size, click in the size text box and then select the color from the drop down color box.  The text box backcolor will change to show the select color.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press  Save to add the Size Range to the Size Range Names list.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press New to clear the boxes and begin a new size range.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select a size range name from the list box and press Delete to remove the size range.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done when finished.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' This topic places no image inside its Case. Its one screenshot is left in the
                ' fields for the final placement, so it renders after the closed bullet list.
                sImageName = sImagePath & "GRD\GRD2.png"
                sCaption = "Size Ranges"
                
            Case "Measurement Method", "Measurement Grading"
                ' The image is assigned before the text but placed only after End Select. It
                ' therefore shows at the foot of the page, below the premise list.
                sImageName = sImagePath & "GRD\GradeMethodMeas.png"
                sCaption = "Measurement Grading Method"
                ' The trailing spaces in this string pass into the HTML unchanged. The paragraph
                ' introduces the list that follows, so the two calls must stay adjacent.
                InsertHelpRow("Measurement Grading functions on the following premise:  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "A base pattern is created for a specific body or dress form.  The graded patterns will only fit as well as the base pattern fits this body or dress form.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Measurements from the Base size body or dress form are entered into the program.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The size range and grade increments between sizes are defined.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns for the body or dress form are tagged to define the location of the bust, waist, hips, etc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The software explodes the base size pattern into the range of sizes.", sBodyText)
                ' This note is written as a bullet item containing a styled span, not through
                ' InsertHelpNoteHTML. It therefore renders inside the list with an arrow marker,
                ' unlike the separate note row that "Grading Methods" emits for nearly the same
                ' wording.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  Due to the fact that you must have a set of body measurements that fit the base pattern, patterns found in historic costume books cannot be used as is.  You must first make the patterns to fit a physical body or dress form so that measurements can be taken for the body or dress form.  This is also true for full-size stock patterns.  You must have access to the body measurements the patterns fit to use those patterns in Measurement Grading.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            ' Two labels map to this body, so both names yield the same garment list and images.
            Case "Garment Types", "Garment Types - Grading"
                InsertHelpRow("Garment types are selected when creating Style Sheets in Style Manager.  It is critical to the Measurement Grading process that you select the correct garment type.  The following garment types can be graded in Measurement Grading: ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Blouses", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Shirts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Dresses", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Sheaths", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Jackets", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Jumpsuits", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Coveralls", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bodysuits", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Leotards", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' This paragraph is emitted after the list is closed, so it renders below the
                ' garment names and above both screenshots.
                InsertHelpRow("For Measurement Grading, dresses are defined as a garment (bodice and skirt) attached with a waistline seam.  Sheaths are skirted garments that do not have a waistine seam.  Jumpsuits are garments (bodice and pants) attached with a waistline seam.  Coveralls are one-piece garments with a crotch and no waistline seam.", sBodyText)
                ' The first picture is placed inside the Case, directly after the definitions
                ' paragraph. The following assignment then replaces the fields with the picture
                ' the final call will place.
                sImageName = sImagePath & "GRD\GarmentTypes.png"
                sCaption = "Garment Types"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' This image comes from a different subfolder than the others in this topic. Only
                ' the string after sImagePath decides the folder.
                sImageName = sImagePath & "SysMgr\SMGarments.png"
                sCaption = "Garment Types on Settings Screen"

            Case "Measurements"
                ' A single paragraph introduces the list, and the page ends with one image left
                ' for the final placement.
                InsertHelpRow("Measurement Grading requires a base set of measurements to create a standard size table.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "It is important that measurements are taken accurately.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Do not add ease to the measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Mark the body as instructed in the Measuring Guide.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Alteration of the patterns can only be as accurate as the base and client measurements.  For instructions and tips on taking and entering measurements, see the Measuring Guide.", sBodyText)
                ' The span here carries two classes, and the "Important" label is part of the
                ' bullet text rather than a separate note row.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkred""><strong>Important:</span>  The Base measurements entered for Grading MUST be the same measurements used to draft the base patterns that will be altered to the client measurements.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "GRD\GRD26.png"
                sCaption = "Measurement Chart Screen"

            Case "Size Tables"
                ' Two plain paragraphs come before the step list, in call order. This Case ends up
                ' with three images below the list: two placed inside it and one at the end.
                InsertHelpRow("Size tables contain measurement sets for each size in the size range.  The program compares each measurement in the size to the sample size and makes the appropriate adjustment to create the new size.", sBodyText)
                InsertHelpRow("Grade increments for bust, waist, and hip measurements can be set as desired.  All other measurements will be extrapolated based on bust, waist, and hip measurements to create a set of standard size measurement charts.  These charts are based on Fabrikam's extensive experience with body measurements.  Changes to the measurement charts can be made at any time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose/Edit Size Tables from the Grading screen, measurement grading and press Next.  The Size Table Setup screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the Body Type for the style to be graded.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a new and unique name for the size table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired size range from the drop down box.  (See Size Ranges)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The size names will appear and the base size will be displayed.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the Base measurement chart from the drop-down box.  Base measurements must have been entered and saved on the Measurements Charts screen to be available in this box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a table description, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once a size range is chosen, the Grade Increments boxes will appear.  Select the increment to define the bust, waist, and hip growth between each size in the range.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If all grade increments are to be set to the same increment as the first box, check the Set All Grade Increments box at the bottom of the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Next.  A size table grid will appear with body measurements evolved from the base measurement chart and the grade increments selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To make changes to any of the measurements, click on the cell to change and enter the new value. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save when editing is completed.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print the size table, press Print.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open the size table in the Report Editor, press Report.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To export the size table to an ASCII text file or an Excel CSV file, press Export.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To copy a size table to a new size table, open the table to copy and press Copy.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a new table name and press OK.  The new table will be created and the data copies from the original table.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a table, highlight the table name in the list box and press Delete.  This command CANNOT be undone.", sBodyText)
                ' The note is another inline item inside the same list, so it gets the arrow
                ' marker like the steps above it.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </strong></span> Measurements can be changed in the size table at any time.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The order of images is fixed by the order of the calls. GRD3 and GRD4 are placed
                ' here, and the export-options image set next is placed after End Select as the
                ' third.
                sImageName = sImagePath & "GRD\GRD3.png"
                sCaption = "Create Measurements Size Tables"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD4.png"
                sCaption = "Size Tables"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' This assignment is the last write to the fields in this Case. It is the image
                ' the shared placement call will show.
                sImageName = sImagePath & "GRD\MGRTableExport.png"
                sCaption = "Table Export Options"

            ' Both labels share this body. The output is one paragraph, a three-item list, a note
            ' row, then three images.
            Case "Arrange Patterns", "Arrange Grading Patterns"
                InsertHelpRow("Patterns first need to be carefully arranged on the screen to facilitate the Grading process.  Patterns can be arranged in Pattern Design or in Style Manager when creating the pattern sheet.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Place patterns on the screen with a vertical center line in the middle and pieces arranged to the right and left as they would be placed on the body. This will aid in putting the correct left or right tag on the pattern.  Make certain to allow enough space between the patterns to accommodate the new size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Imagine standing in front of the computer screen and pulling the patterns directly off the monitor and onto your body.  All patterns on the left side of the screen will wrap around the left side of the body.  All patterns on the right side of the screen will wrap around the right side of the body.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For symmetrical garments, work with the left side patterns only.  Patterns can be mirrored after the Grading process has been completed.  A mirror reference line is required.  Mirror lines can be designated in Pattern Design or Style Manager.  For pants, the front crotch point should be placed on the center line as shown in Figure 1.  For asymmetrical patterns, work with both left and right side patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The note row follows the closed list and comes before both placed images, so it
                ' sits between the instructions and the pictures.
                InsertHelpNoteHTML("Review the Learning Cameo article on Determining Body Side.", sBodyText)
                sImageName = sImagePath & "GRD\GRDSymm.png"
                sCaption = "Arranging Symmetrical Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRDASymm.png"
                sCaption = "Arranging Asymmetrical Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' This final image is left for the placement call after End Select, which puts it
                ' below the two arrangement pictures.
                sImageName = sImagePath & "GRD\ArrangeArticle.png"
                sCaption = "Determining Body Side Article"

            Case "Attach Tags", "Attach Grading Tags"
                ' Two paragraphs precede the step list, in call order. The second explains the
                ' Skip function before the steps that use it.
                InsertHelpRow("Tags identify the various points on each pattern as to their location on the body.  A tag must be attached to each construction point on each pattern prior to altering.  Once tags have been attached to the patterns, the pattern file is saved and tags do not have to be attached again.  The style can be opened and altered again using any number of Client measurement charts.", sBodyText)
                InsertHelpRow("Patterns that are not altered, such as plackets, pockets, etc., must be included in the style when the pattern sheet is created.  Use the Skip function to attach a No Change tag to all points on patterns that will not be altered. ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Attach Tags from the Grading screen.  The Tags Setup screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The list box will fill with style numbers matching the selected views.  Styles that have not had tags attached to all patterns in the style will appear with a red minus sign next to the style number.  Styles with all tags attached will appear with a blue plus sign next to the style number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the desired style number from the list box and press the Next button.   If you selected a style that has not had tags attached, the Attach Tags screen will appear.  If you selected a style that has all tags attached, the Change Tags screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will appear on the screen and the tags for the first pattern will now be visible.  The first construction point to tag will be circled and the object(s) connected to that construction point will be highlighted in red.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If the patterns were designated for the right or left side of the body in the Style Manager, the correct option button will be selected.   If the pattern is asymmetrical and was designated for both sides of the body in the Style Manager, choose the right or left option button to indicate to which side of the body the circled construction point belongs.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For patterns such as waistbands or pockets, the body side selection may not be relevant.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As you proceed around the pattern, change the right and left side of the body option buttons, if needed.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the most appropriate tag for the point circled and press the Attach button.   A tag number will appear next to that point.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Proceed around the pattern until each point has a tag attached. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once all points on the selected pattern have been tagged, the Next button will be enabled. Press the Next button to tag the next pattern. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Proceed attaching tags on each pattern in the style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button when finished. You may press the Save button at any time to save your work and exit Attach Tags.  Make certain to finish attaching tags to the current pattern prior to saving and exiting.  You can resume attaching tags at a later date by reopening the style number in Attach Tags.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you make a mistaked while tagging, you can change the tag after the patterns have been saved.", sBodyText)
                ' The first list closes here and a second one opens on the next line. The step
                ' items and the note items thus form two separate list rows, one under the other.
                EndBulletListRowHTML(sBodyText)
                ' This second list holds only note-style items, each starting with an inline
                ' styled label. Keeping them in their own list row separates them visually from
                ' the numbered workflow above.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  To speed the tagging process, you can also DOUBLE CLICK on the option button for the desired tag to set the tag.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  For points that do not correspond to a specific tag listed, choose the tag for a point that is closest to the currently circled point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  You may not use all of the tags in the list.  Use only those that apply to your particular pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  If the circle hits the same point more than once, you may not have trimmed lines and arcs correctly during the pattern making process.  Simply attach the same tag again and the patterns should alter correctly.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><span class=""txt-med txt-dkred""><strong>Important:</span>  On patterns with seams that are actually dart equivalents, the seams must be tagged as darts.  For example, a princess bodice with one seam from the shoulder to the waist may actually be a seam replacing two darts.  See the section on Tag Recommendations in the Appendix for examples of seams  used as dart equivalents and seams used as decorative seam lines.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' GRD5 is placed here, after both lists. GRD6 is left for the final placement, so
                ' the page ends with the setup picture followed by the tagging picture.
                sImageName = sImagePath & "GRD\GRD5.png"
                sCaption = "Attach Tags Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD6.png"
                sCaption = "Attach Tags"

            Case "Change Tags", "Change Grading Tags"
                ' The output is one paragraph and one list, and the single image assigned at the
                ' end is placed after End Select.
                InsertHelpRow("Tags can be edited to improve pattern grading after the tagged patterns have been saved. ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To edit tags on patterns that have been tagged and saved, choose Attach Tags on the Grading screen.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the desired style number from the list box.  Styles that have had tags attached to all patterns in the style will appear with a blue plus sign next to the style number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Next button.  The Change Tags screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the piece to change from the list of patterns in the lower right corner.  The corresponding tag screen will appear.  Use the Zoom buttons on the side menu and zoom in on the tag to change. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click on the tag text to select it or drag a selection window around the tag.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the new tag and press the Change button.  The tag text will change to the new number.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button when finished changing tags.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The only image for this topic is left in the fields rather than placed here, so
                ' it renders below the steps.
                sImageName = sImagePath & "GRD\GRD7.png"
                sCaption = "Change Tags"

            Case "Coordinate Method", "Coordinate Grading Method"
                ' As in the other method topics, the image is assigned before the text. It still
                ' renders last because only the shared call after End Select places it.
                sImageName = sImagePath & "GRD\GradeMethodCoor.png"
                sCaption = "Coordinate Grading Method"
                ' Two paragraphs precede the premise list. The second ends with trailing spaces
                ' that pass into the HTML as they stand.
                InsertHelpRow("Coordinate grading is more difficult to understand and does require grading skills and practice.  It is the far more flexible method and can be used to grade any pattern shape once the coordinate grade rules have been created.", sBodyText)
                InsertHelpRow("Coordinate Grading functions on the following premise:  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "A base pattern is created for a specific body or dress form.  The sample (or Base size) pattern must fit the body or dress form to your quality standards.  The graded patterns will only fit as well as the base pattern fits this body or dress form.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "A grade rule table is created describing movements in the X (width) and Y (height) direction needed to change the sample size pattern to a range of standard sizes. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Rules are assigned to points on the Base size patterns. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The software explodes the Base patterns into a range of sizes.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Coordinate System"
                ' The list of axis rules follows a single paragraph. Three images come after it:
                ' two placed inside the Case and the third left for the end.
                InsertHelpRow("Cameo uses the Cartesian Coordinate System for entering precise locations for points that create a pattern.  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The X coordinate specifies the location of the point on the horizontal axis which changes the width of the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Y coordinate specifies the location of the point on the vertical axis which changes the height of the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When grading a pattern, construction points on the sample or base size become origin points with a 0 (X), 0 (Y) location on the X/Y axis.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grade rules are developed based on movements in the X and Y directions from a selected origin point.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The first two images are placed explicitly in the order they should be read. The
                ' "Coordinates Applied" picture is assigned last, so the final call shows it.
                sImageName = sImagePath & "GRD\GRD25.png"
                sCaption = "Cartesian Coordinate System"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRDCartesian1.png"
                sCaption = "Grading Locations"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRDCartesian2.png"
                sCaption = "Coordinates Applied to Grading Locations"

            Case "Grade Rule Tables"
                ' Three paragraphs precede the long step list, in call order.
                InsertHelpRow("A grade rule table is a chart or grid where the grade rules or X/Y coordinates reside.  Grade rules in the tables can be applied to any point on any pattern in any file, so you can create tables with as little repetition as possible. ", sBodyText)
                InsertHelpRow("To simplify grade rule table development when the default working unit is set to inches, all grade rules are entered as positive or negative integers.", sBodyText)
                ' The unit examples in this paragraph follow value = inches × denominator: 0.5 ×
                ' 16 = 8, 0.5 × 32 = 16 and 0.5 × 64 = 32. This is help text only; the routine
                ' does no unit conversion.
                InsertHelpRow("Fractions or decimals are not used.  For example, if the units are set to 16ths, 1/2 inch would be entered as 8, representing 8/16ths.  If units are set to 32nds, 1/2 inch would be entered as 16, representing 16/32nds.  If units are set to 64ths, 1/2 inch would be entered as 32, representing 32/64ths.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Create/Edit Size Tables on the Grading screen.    Choose Coordinate Grading and press Next.  The Grade Rule Table Setup screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the Body Type - women, men, or children - for the style to be graded.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a new and unique name for the grade rule table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired size range from the drop down box.  (See Size Ranges on the previous page for information on populating this drop down box.  You must have at least one Size Range for the Coordinate Grading program to function.)  The Base Size and size names will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once a size range is chosen, the Grade Increments boxes will appear.  Select the grade increment to define the bust, waist, and hip growth between each size in the range.  Grade increments will only apply if you choose to generate a rule table.  Grade increments are not relevant to blank grade rule tables.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If all grade increments are to be set to the same increment as the first box, check the Set All Grade Increments box at the bottom of the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose to create a blank grade rule table into which you can manually enter all grade rules or select a Table Type and Dart Types and have the program generate an initial grade rule table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Table types include grade rules for torso garments (garments without a waistline seam), dresses, jumpsuits, pants, skirts, and leotards.  Torso, dress, jumpsuit, and leotard tables will include grade rules for sleeves.  Skirts and pants will include grade rules for waistbands.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If working in inches, set the fractional units for the grade rule table.  This selection will not appear if the default working units are set to centimeters.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter a table description, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to create the new Grade Rule Table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To copy an entire Grade Rule Table to a new, enter a new name in the Table Name box and press the Copy button.  The new table is created and ready to be edited.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a Grade Rule Table, highlight the name of the table in the list box and press Delete.  This command CANNOT be undone. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Next.  A grade rule table grid will appear.  You are now ready to enter grade rules into the table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The first two rows of the grid will be filled in with the Zero grade.  Use this grade rule to apply to all points that do not change from the base size.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zeros will be automatically added for the base size as this size also does not grade.  These numbers will appear in dark green.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you selected to generate a rule table, the appropriate grade rules will be created and appear in the grid.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "All grade rule descriptions and rules can be edited as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To add a new rule, press Add Rule.  The rule number is automatically assigned for an X value and a Y value.  Enter a description for the grade rule in the Description column in the X row.  For example, Center Front at Neck.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the X  and Y values.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The X and Y values indicate the movement from the base size on the X/Y axis to the different sizes.  Remember that movement is relative to the base size only.  Each cell must have a value in it even if that value is 0.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Negative numbers will appear in red.  Movement to the right on the X or horizontal axis will be a positive number.  Movement to the left will be a negative number.  Movement up on the Y or vertical axis will be a positive number.  Movement down on the Y axis will be a negative number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a rule, select the desired rule in the grid and press Delete.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To copy one row of grade rules to a new row, place the cursor on the row to be copied and press Copy.  Place the cursor on the new row and press the Paste button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reverse the signs for a row of grade rules, select the row and press the Reverse button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To save the grade rule table, press Save.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print the grade rule table, press Print.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open the grade rule table in the Report Editor, press Report.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To export the grade rule table to an ASCII text file, an Excel CSF file, or an ASTM-formatted file, press Export and choose the desired file format.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done when finished entering grade rules to return to the Grading screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Three images follow the list: two are placed here and the export-options picture
                ' is left for the final call. This mirrors the image layout of the "Size Tables"
                ' topic.
                sImageName = sImagePath & "GRD\GRD8.png"
                sCaption = "Coordinate Grade Rule Table Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD9.png"
                sCaption = "Coordinate Grade Rule Table"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\CGRTableExport.png"
                sCaption = "Table Export Options"


            Case "Import Grade Rule Tables"
            Case "Attach Grade Rules"
                ' This paragraph, the note, the step list and two images make up this page, in
                ' that order.
                InsertHelpRow("The Cameo grading process provides for placement of grade rules from a table onto any number of patterns.  Grade rule numbers are attached to each construction point on the pattern thus indicating which rule in the table applies to which point.   ", sBodyText)
                ' The precondition note is emitted as its own note row before the steps, so
                ' readers see it before the first instruction.
                InsertHelpNoteHTML("A complete grade rule table must have been created and saved before grade rules can be attached.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Attach Tags/Rules from the Grading screen, choose Coordinate Grading and press Next.  The Attach Grade Rules Set Up screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired views, style number, and grade rule table.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If grade rules have been attached for all patterns in the style, a blue plus sign will appear next to the style number.  A red minus sign will appear next to styles that have not had the rule process completed.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you selected a style that has not had grade rules attached, the Attach Grade Rules screen will appear.  If you selected a style that has all grade rules attached, the Change Grade Rules screen will appear.  See Change Grade Rules.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns for the style will appear in the drawing window.  A circle indicating the start point for grading the first pattern will appear.  On the right will be a chart containing the available grade rules for the selected Grade Rule Table.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired grade rule text height.  This drop down box will be disabled once the first rule has been attached.", sBodyText)
                ' Item text is passed as is to the list helper, so wording such as capitalised
                ' words for emphasis reaches the page unchanged.
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the most appropriate grade rule description for the circled point from the list box and press the Attach button to attach the rule.  To speed the attach rules process, DOUBLE CLICK on the desired grade rule in the list box to attach the rule.  The corresponding rule number will be attached and the circle will move to the next point on the object. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the grade rule description from the list box and press the Apply button or double click.  The rule number will be attached.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Proceed around the pattern until grade rules have been attached to all points.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If the circle appears to hit the same point more than once, you may not have trimmed lines and arcs properly during the pattern making process.  In future pattern files, make certain there are no gaps or overlaps where objects meet.  Use the Intersect, Move Point, and Snap commands to make certain that the perimeter of the pattern is a closed boundary.  However, you can still proceed with attaching the grade rules.  Simply attach the same rule number to each common point, and the patterns will grade properly.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "After all points on one pattern have had a grade rule number attached, the Attach button will be disabled and Next will be enabled.  Press Next to attach grade rules on the next pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once you have started the process of attaching rules to one pattern, make certain to add all of the rules to that pattern at that time.  You can save the file and add rules to other patterns in the same file at a later date, if desired.  You can also return to the pattern at a later time and make changes to rules that were added previously.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Use the Zoom tools on notches and other short objects to determine which end point is the active point.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "A grade rule must be attached to each point even if it is the Zero rule.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To attach the zero grade rule to all points on any pattern that is not to be graded, press the Skip button when the first point on the pattern becomes circled.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to save the attached grade rules.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done when finished attaching grade rules to return to the Grading screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' GRD10 is placed immediately. GRD11 is stored for the shared placement call after
                ' End Select.
                sImageName = sImagePath & "GRD\GRD10.png"
                sCaption = "Attach Rules Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD11.png"
                sCaption = "Attach Rules"

            Case "Change Grade Rules"
                ' One paragraph, one list and a single image make up this topic. The image is
                ' stored after the list is closed.
                InsertHelpRow("Grade rules can be changed at any time to improve the graded nest.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Attach Grade Rules from the Grading screen.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Styles that have had grade rules attached to all patterns in the style will appear with a blue plus sign next to the style number.  A red minus sign will appear next to the style number if rules have not been attached.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Next. The Change Grade Rules screen will appear and the patterns for the style will open onto the Change Grade Rules screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the rule text on the pattern to change.  Use the Zoom tools on the toolbar, if necessary.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Change button or DOUBLE CLICK on the rule in the list box to change the rule.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save when finished.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done to return to the Grading screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' The blank line before this assignment has no effect. The image is still the last
                ' value in the fields and is placed after End Select.
                sImageName = sImagePath & "GRD\GRD12.png"
                sCaption = "Change Rules"

            Case "Point Method", "Point Grading Method"
                ' The image and caption are set before the text. The page order is still
                ' paragraph, paragraph, list, image.
                sImageName = sImagePath & "GRD\GradeMethodPoint.png"
                sCaption = "Point Grade Method"
                ' Two paragraphs precede the capability list. The second is a lead-in sentence for
                ' the list that follows.
                InsertHelpRow("The Point Grade method also uses X/Y coordinates to grade patterns and does require grading skill.  The Point Grade method works in conjunction with the Coordinate Grading method to help develop grade rules for unusual pattern shapes.  It does not work with the Measurement Grading.", sBodyText)
                InsertHelpRow("Point Grade allows you to:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Develop grade rules one by one by entering values in a chart and applying them to a specific point on a pattern.  These rules can be committed to the grade rule table once you are satisfied with them.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose grade rules from the grade rule table to apply to a specific point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Develop accurate grade rules using the Move Point tool to create a desired shape and then finding and saving the grade rules to be used on other patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "With the Point Grade method, you will choose a style and a grade rule table.  Each line and arc will be graded one at a time.  After all the points on an object have been attached, the line or arc is graded.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Grade Objects"
                ' This topic ends with two images: GRD18 is placed inside the Case and GRD19 is
                ' placed by the final call.
                InsertHelpRow("The Point Grade method can be used to develop and test new grade rules.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Grade Patterns on the Grading Home screen. Choose Point Grade for the method and press Next.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the views to display and the style number to grade.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the coordinate grade rule table.  A coordinate grade rule table must be created prior to grading via Point Grade.  The grade rule table can be blank or can be populated with grade rules as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Point Grade screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the first object to grade and press the Start button.  A circle will appear indicating the active point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter X/Y values for this point directly into the chart or choose a Rule # from the drop down box and press the Attach button.  The points will stagger across the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The circle will move to the next active point on the selected object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "After points have been placed for all construction points on the selected object, the Grade button will be enabled.  If satisfied with the points placement, press the Grade button.  If not, satisfied, press Clear to begin again.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To add new X/Y coordinates you have entered in the chart, press the Add button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the description for the new grade rule.  The rule number will be automatically incremented and the values added to the grade rule table for later use.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To change X/Y coordinates for an existing grade rule, select the grade rule from the drop down list box and make the desired changes.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to save the patterns.", sBodyText)
                ' The per-object point counts in this note are help text describing the program's
                ' behaviour. This routine does not compute them.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span> If the object is a line, two points must be graded.  If the object is an arc, three points will be graded.  For text, symbols, and point objects, one point will be graded.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' This placement follows the closed list. The next assignment then reuses the
                ' fields for the image shown at the very end.
                sImageName = sImagePath & "GRD\GRD18.png"
                sCaption = "Point Grade Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "GRD\GRD19.png"
                sCaption = "Point Grade"

            Case "Find Tool"
                ' One paragraph, a five-step list and one image form the page.
                InsertHelpRow("To fine tune the shape of a graded object, use the Move Point tool.  Moving points, though, will change the grade rules for that point.  The Find tool is used to calculate and save the new grade rules created by moving points.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To find the X/Y location of any point on any object relative to the same point on the base size, first select the target size from the drop down box and press the Find button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the point on the base size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the same point on the target size.  The command line prompts at the top of the screen will guide you.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The corresponding X/Y coordinates will be placed into the grade rule table chart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Add button and enter a name to add the new grade rule.  This new grade rule will appear any time you load the grade rule table.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' The single image is stored after the list and blank line. It becomes the last
                ' element of the page through the shared placement call.
                sImageName = sImagePath & "GRD\GRD20.png"
                sCaption = "Find Coordinates Tool"

            Case "Rotate Tool"
                ' Two paragraphs precede the list. The second lists the reference-line
                ' requirements before the steps that depend on them.
                InsertHelpRow("It is often difficult to determine the X/Y coordinates for points on patterns that have been rotated away from the center front or center back of the patterns using Dart Transfer, Slash/Pivot, or Rotate.", sBodyText)
                InsertHelpRow("A grade reference line can be placed parallel to the original grainline in the section of the pattern that will be rotated prior to rotating the section.  This reference line is then used to rotate the pattern prior to grading the points.  To use the Point Grade Rotate tool, both a grainline and a grade reference line are required.  These reference lines must have been added in Pattern Design prior to adding the patterns to the pattern sheet.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To rotate a pattern using the grade reference line, click to select the Grade Reference Line and press the Set button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Drag a selection window around the pattern to select it.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select to rotate the pattern clockwise or counter clockwise such that the Grade Reference Line will be exactly vertical on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Rotate and the pattern will rotate such that the grade reference line is now a vertical line.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grade the desired objects and then repeat the rotate process to return the pattern back to its original position.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' As with the other tool topics, one image is stored and placed after End Select.
                sImageName = sImagePath & "GRD\GRD21.png"
                sCaption = "Rotate Patterns Tool"

            Case "Grade Patterns"
                ' This topic has the most images in the routine: four are placed inside the Case
                ' and a fifth is left for the final call.
                InsertHelpRow("Once the tags or rules have been attached and the size tables created, you can create the graded nest.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Grade Patterns from the Grading screen, choose Measurement or Coordinate Grading.  The Grading Set Up screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired views to display in the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To create a graded nest with line type variations, check the Grade with Line Types check box.  Each size in the nest will alternate between a solid line and a dashed line for ease of identification.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the grade rule table for coordinate grading or size table for measurement grading.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Next.  The Grade Patterns screen containing all of the patterns in the style will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view and/or edit the size table or grade rule table, click on the Grade Rule Table tab.  Make any desired changes to the table and press the Save Table button.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For coordinate grade rule tables, you can also reverse the signs and copy a rule.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Grade button and be patient.  A graded nest will be created for each pattern.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once the graded nest is complete, zoom and editing tools are available including Zoom All, Zoom Window, Move Point, and Construction Points.  To make minor changes use the Move Point tool.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To move a point, choose Move Point from the Tools menu.  CLICK on the object that contains the point to move.  SNAP to the point on the object to move.  Drag the point to the new location and CLICK or SNAP to set the point in its new location.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When using the Move Point tool, it is helpful to turn on the Construction Points.  To turn on Construction Points, choose Construction Points from the Tools menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also edit a graded nest after it has been saved by choosing Edit/Print Patterns from the Grading Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reset the patterns and grade again, press the Reset button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To hide the display of the grade rules, press the Hide Tags button.  The tags are not deleted only hidden making it easier to view and edit the graded patterns prior to saving.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to save the graded nest.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Graded nests are saved in the Cameo Styles\Patterns\Nests folder.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done to return to the Grading Home screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The four placements run in a fixed sequence: setup, main screen, measurement
                ' table, then coordinate table. Reordering the pairs reorders the pictures.
                sImageName = sImagePath & "GRD\GRD13.png"
                sCaption = "Grade Patterns Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD14.png"
                sCaption = "Grade Patterns Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD15.png"
                sCaption = "Measurement Grading Table"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD16.png"
                sCaption = "Coordinate Grading Table"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' The same file and caption are used as the only image of "Saved Graded Nests".
                ' Changing one without the other makes the two pages show different pictures of
                ' the same folder.
                sImageName = sImagePath & "GRD\GRDSave1.png"
                sCaption = "Graded Nests Folder"

            Case "Saved Graded Nests"
                ' This topic is a single paragraph plus one image, both emitted in the usual
                ' order.
                InsertHelpRow("Graded nests are saved in the Cameo Styles\Patterns\Nests folder with the GRD file extension or with the DXF file extension if you exported to a DXF file.", sBodyText)
                sImageName = sImagePath & "GRD\GRDSave1.png"
                sCaption = "Graded Nests Folder"

            ' Three labels share this body, so all three names render the same page.
            Case "Pattern Labels", "Graded Pattern Labels", "Pattern Labels - Grading"
                ' The text says labels may hold ten custom lines. This routine only describes that
                ' limit and does not enforce it.
                InsertHelpRow("Pattern Labels can be added to the graded patterns after grading has been completed.  Labels can include 10 custom lines of text and the pattern names and client names, as desired.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Labels on the Edit Patterns screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter up to 10 pattern labels in the text boxes.  The first text box will contain the Style Number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the font properties including font name, height, and rotation and choose the desired text justify setting.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select whether to include the Size Name as one of the labels and set whether to include the names of the patterns as labels.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more patterns from the list box on the Labels screen to which to add the labels or check the Select All Patterns box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Apply button and the press the Done button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span> After labels have been added, you can select any of the labels and move them to a new location on the patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The single image is stored for the final placement, so it follows the note item
                ' at the end of the list.
                sImageName = sImagePath & "GRD\GRD22.png"
                sCaption = "Pattern Labels"

            Case "Print Graded Patterns"
                ' The opening sentence is the same as in the "Edit Patterns" topic. The step lists
                ' and images that follow differ between the two.
                InsertHelpRow("Graded patterns can be viewed, edited, and printed from the Edit/Print screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print graded patterns, choose Edit/Print Patterns from the Grading screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the desired views.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box and press the Print button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the sizes to print.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print the patterns separately, press the UnNest button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Arrange the patterns on screen as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Editing tools and zooms have been provided under theTools and Zooms menus. See the chapter on Pattern Design for instructions on using each editing tool. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Reset button to re-nest the patterns and print them stacked.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print the patterns, click on Print.  See the Chapter on Printing and Plotting for further information.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to save the edited patterns.  You can choose to save as a native Cameo file or as a standard AutoCAD DXF file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done to return to the Grading Home screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' GRDPrint1 is placed here. GRDPrint2 is stored for the shared call, so both print
                ' screens follow the list.
                sImageName = sImagePath & "GRD\GRDPrint1.png"
                sCaption = "Print Graded Nests Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRDPrint2.png"
                sCaption = "Print Graded Nests"

            Case "RePrint Graded Patterns"
                ' Two paragraphs come first, then a note row, then the list, in call order.
                InsertHelpRow("Graded patterns can be reprinted from the Grading Print screen.", sBodyText)
                InsertHelpRow("The Cameo Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.  Reprint Patterns allows you to recall a style that has been previously printed and reprint it.  You can choose to print one or all patterns. ", sBodyText)
                ' The warning is emitted as a note row before the steps, while the later
                ' irreversible-delete warning is embedded with strong tags inside a list item.
                InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout or you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reprint graded patterns, choose Print Patterns from the Grading Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <strong>RePrint</strong> button on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the patterns to reprint.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <strong>This command CANNOT be undone.</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Grading Home screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The first reprint image is placed here and the second is left in the fields for
                ' the placement after End Select.
                sImageName = sImagePath & "GRD\GRDReprint1.png"
                sCaption = "Reprint on Edit/Print Graded Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRDReprint2.png"
                sCaption = "Reprint Graded Nests"

            ' Both labels map here, so either name gives the same edit instructions and images.
            Case "Edit Patterns", "Edit Graded Patterns"
                InsertHelpRow("Graded patterns can be viewed, edited, and printed from the Edit/Print screen.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To edit graded patterns, choose Edit/Print Patterns from the Grading screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the desired views.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box and press the Edit button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "On the Edit Graded Patterns screen, choose the pattern to edit from the list box.  The pattern selected will be ungrouped and ready for editing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Editing tools and zooms have been provided under the Tools and Zooms menus.  See the chapter on Pattern Design for instructions on using each editing tool.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also add style text, your company information, and company logo, if desired.  Press the Style Text button and select the desired text items.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Text blocks can be selected and moved to the desired location.  You can scale your company logo using the Scale tool under the Tools menu, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To group the Styles, choose Group Style Text from the tools menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To regroup all patterns prior to printing, press the Reset button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the edited patterns.  You can choose to save as a native Cameo file or as a standard AutoCAD DXF file.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' GRD17 is placed inside the Case and GRD17a is left for the final call, so the
                ' setup screen appears above the editing screen.
                sImageName = sImagePath & "GRD\GRD17.png"
                sCaption = "Edit Graded Patterns Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\GRD17a.png"
                sCaption = "Edit Graded Patterns"

            Case "Pattern Design Pattern Viewer"
                ' One paragraph and a four-step list precede two images.
                InsertHelpRow("Graded patterns can be opened and edited in Pattern Design via the Pattern Viewer.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Launch Pattern Design from the Cameo Home screen Pattern Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose New Design on the Pattern Design Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box, choose to open Graded Patterns, and press the Open button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Yes or No to explode the graded nest, as desired.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' This image comes from another module's subfolder but follows the same path
                ' convention. It is placed here, and the viewer image set next is placed at the
                ' end.
                sImageName = sImagePath & "MTF\PatternViewer2.png"
                sCaption = "Pattern Design File Menu"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "GRD\PatternViewerGRD.png"
                sCaption = "Pattern Design Pattern Viewer"
            ' Any topic name without a matching label ends up here. The page then holds the
            ' heading written at the top, a centered prompt and the welcome image.
            Case Else
                ' This call is module-qualified like the heading call at the top. It writes a
                ' single centered line in place of the topic body.
                modHelpHTML.InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                ' The welcome image sits directly under sImagePath with no subfolder, unlike every
                ' topic image above.
                sImageName = sImagePath & "CameoWelcome.png"
                ' The caption is set explicitly even though it was already cleared at the start,
                ' so the final placement receives this image with an empty caption.
                sCaption = ""
        End Select
        ' This single call places the last image chosen by whichever Case ran. It is the reason
        ' each topic leaves its closing image in the fields instead of placing it. Cases that
        ' place an image themselves do so before reassigning the fields, so no image is placed
        ' twice unless a Case places its last one as well.
        PlaceHelpImageBelow(sImageName, sCaption)
    End Sub
End Module
