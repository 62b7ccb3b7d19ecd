''' <summary>
''' Builds the HTML body of a sixteen-part help article that walks a reader through drafting a skirt
''' sloper, turning it into a flared skirt, finishing the pieces and printing them. PDSLesson0
''' appends the article title and cover, and PDSLesson1 to PDSLesson15 each append one lesson. Every
''' routine takes the same body string by reference and hands it to the heading, row, list, note,
''' image and divider helpers, so the article grows in call order. The routines share no state apart
''' from a scratch image-name field and two fixed values. Later lessons' text refers back to earlier
''' ones, so the article reads correctly only when they are appended in lesson order. The global
''' gbPrintDoc flag switches a few parts between on-screen help and the printed help document.
''' </summary>
Module modPDSProject

    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot, shared by every routine in the
    ''' module. Each use here assigns it immediately before PlaceArticleImageBelow reads it, so no
    ''' value carries over from one image or lesson to the next. Any new image should follow the
    ''' same assign-then-place order.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Folder prefix for the help images, computed once when the module's fields are initialized.
    ''' Because it is ReadOnly, gsSystemPath must already hold its final value by then, and later
    ''' changes to gsSystemPath are not seen. The prefix ends in a backslash, so the relative names
    ''' appended below begin with a folder name rather than a separator.
    ''' </summary>
    Dim ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span passed to every numbered and bullet list row in this module. It is kept as text
    ''' rather than a number, and changing it alters the layout of every list in all the lessons at
    ''' once.
    ''' </summary>
    Dim ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Appends the article title, a one-line description and the cover image with its divider. In
    ''' on-screen help it also appends a note that points to the guides, followed by that screenshot
    ''' and a second divider. Unlike lessons 1 to 15, this routine always ends on a divider
    ''' whichever output is being built, and it contains no numbered list.
    ''' </summary>
    Friend Sub PDSLesson0(ByRef sBodyText As String)
        ' This is the only H1 in the module, and every lesson opens with an H2. Appending this
        ' part first therefore keeps the lesson titles nested under the article title.
        Call InsertHelpH1("Pattern Design Project", sBodyText)
        Call InsertHelpRow("The following lessons demonstrate how to use the Pattern Design tools to edit patterns to create a new style and print the patterns.", sBodyText)
        ' Resolves to gsSystemPath followed by \Help\Images\learning\pds\project\pe84.png. This
        ' cover file does not use the pds-plus-number naming that the lessons follow.
        sImageName = sImagePath & "learning\pds\project\pe84.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
        Call InsertHelpImageDivider(sBodyText)

        ' When gbPrintDoc is set, the note, its image and its divider are all skipped, so the
        ' printed intro ends after the cover divider.
        If Not gbPrintDoc Then 'exclude when printing help document
            Call InsertHelpNoteHTML("The Pattern Design Projects can also be found in the Cameo Projects Guide.", sBodyText)
            ' This path is built from gsSystemPath at call time instead of from the cached
            ' sImagePath, and it points into the learning\intro folder rather than the project
            ' folder. Both resolve under the same \Help\Images\ root.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            Call PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
            Call InsertHelpImageDivider(sBodyText)
        End If

    End Sub
    ''' <summary>
    ''' Lesson 1 is seven step groups that run from choosing a measurement chart to saving the moved
    ''' patterns under a new file name. Each group is an H4 heading, one numbered list and one or
    ''' two screenshots. As in every lesson, the divider after the final image is added only for the
    ''' printed document.
    ''' </summary>
    Friend Sub PDSLesson1(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 1: Draft Skirt Sloper", sBodyText)
        ' The two intro paragraphs go in as separate rows, in this order, ahead of the first
        ' heading.
        Call InsertHelpRow("This project assumes that you have read the chapter on Pattern Design.  We recommend that you watch the video for each lesson in the project and then try the written instructions for the lesson before proceeding to the next lesson.  To access the Project Videos, choose Program Help from the Pattern Design menu click on the Videos tab.", sBodyText)
        Call InsertHelpRow("This lesson will teach you how to draft a custom sized woman's skirt sloper.  A sloper is also called a block or fitting shell.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Open the Measurement Chart", sBodyText)
        ' Every numbered group opens a row with sColSpan and is closed by EndNumberedListRowHTML
        ' before the next image, note or heading. The items appended in between form that group's
        ' list. Each group in this module keeps this open, append, close order, and a new group
        ' should do the same.
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose Fit Garments from the Cameo System Manager.", sBodyText)
        Call AppendNumberedListItemHTML("On the Measurement Chart screen, select Women as the body type, select Base Chart as the Chart Type, and double click on Cameo_10 to open the chart).", sBodyText)
        Call AppendNumberedListItemHTML("Press the Done button on the Measurement Chart menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        ' Screenshot names in the lessons follow the lesson number and then the image's place in
        ' that lesson. For example, pds11 is the first image of lesson 1 and pds153 is the third
        ' image of lesson 15. Keep to this pattern when adding images so the files stay easy to
        ' match to the code.
        sImageName = sImagePath & "learning\pds\project\pds11.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Chart")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Draft the Skirt Sloper", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose Women on the Fit Garments Home screen.", sBodyText)
        Call AppendNumberedListItemHTML("Select the Skirt Sloper and 2 Front and 2 Back Waist Darts.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds12.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Style Selections")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Make the Settings", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The sloper is drafted with zero seam allowance. Lesson 7 later adds 0.5 in (1.5 cm)
        ' allowances, and lesson 9's waistband notch distance counts that allowance, so a change
        ' here should be matched in those lessons.
        Call AppendNumberedListItemHTML("Click on the Settings Tab and set Seam Allowances to 0.", sBodyText)
        ' The 24 in (60 cm) length sets the hemline that lesson 3 slashes to and lesson 4 redraws.
        Call AppendNumberedListItemHTML("Set the length to 24 in (60 cm).", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds13.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sloper Settings")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Make the Dart Settings", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Click on the Dart Settings Tab.", sBodyText)
        ' The 6 in (15 cm) lower dart length places the dart points that lesson 3 snaps to when
        ' drawing slash lines and transferring darts. Lesson 11 later marks those same points with
        ' drill holes.
        Call AppendNumberedListItemHTML("Set the front and back lower dart lengths to 6 in (15 cm).", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)


        sImageName = sImagePath & "learning\pds\project\pds14.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sloper Dart Settings")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Save the Patterns", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The first save happens inside the sloper screen, under a display name. The file name
        ' that later lessons keep saving to is set at the end of this lesson.
        Call AppendNumberedListItemHTML("Choose Save Patterns on the File menu to save the skirt.", sBodyText)
        Call AppendNumberedListItemHTML("Enter Flared Skirt Project for the name and press the Save button on the toolbar.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Open Pattern Design on the Save Next screen.  The Fit Garments screen will close and your patterns will open in Pattern Design.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)


        ' Two images are placed back to back here, each followed by its own divider, before the
        ' next group starts.
        sImageName = sImagePath & "learning\pds\project\pds15.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Final Patterns")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\pds\project\pds16.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Open Patterns in Pattern Design")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Delete Objects", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' This list holds only deletions and no screenshot follows it. The combined image after
        ' the next group shows the result of both groups.
        Call AppendNumberedListItemHTML("Drag a selection window around the waistband and press the Delete key.", sBodyText)
        Call AppendNumberedListItemHTML("Select and delete the center and waist lines of each dart.", sBodyText)
        Call AppendNumberedListItemHTML("Select and delete the text.", sBodyText)
        Call AppendNumberedListItemHTML("Select and delete the hip balance lines.", sBodyText)

        Call EndNumberedListRowHTML(sBodyText)

        '---------------------------------------------------------------------

        Call InsertHelpH4("Move the Patterns Apart", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The body text embeds span tags whose class names pick the emphasis style. Inside a VB
        ' string literal a doubled quote stands for one quote character, which is why the
        ' attributes read class=""...""".
        Call AppendNumberedListItemHTML("To move the patterns away from each other, drag a selection window around the skirt back pattern.  The selected pattern lines and arcs will turn red.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the center back at hemline, hold the CTRL key down, and drag the pattern several inches to the left to provide space for the skirt flare.  Release the CTRL key and <span class=""txt-dkbluebold"">CLICK</span> down to move the pattern.", sBodyText)
        Call AppendNumberedListItemHTML("To deselect the back pattern, <span class=""txt-dkbluebold"">CLICK</span> in a white space between the patterns.", sBodyText)
        Call AppendNumberedListItemHTML("To center the patterns on the screen, choose Zoom All (ZA) from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("Your skirt patterns should now look like image below.", sBodyText)

        Call EndNumberedListRowHTML(sBodyText)

        ' This one image illustrates both the deletion group and the move group above it.
        sImageName = sImagePath & "learning\pds\project\pds17.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Delete Objects and Move Patterns")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Save the Patterns", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose Save As from the File menu.", sBodyText)
        ' The file name set here is what every later Save (FS) or SAVE (CTRL S) step writes back
        ' to. Lesson 10 notes that other projects reuse these patterns, so the name is worth
        ' keeping stable.
        Call AppendNumberedListItemHTML("Browse to the Patterns\Women\Skirts folder.  Enter <strong>Project_Flared_Skirt</strong> for the file name and press Save.", sBodyText)


        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds18.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save File")
        ' In every lesson routine the divider after the last image is appended only when
        ' gbPrintDoc is set. In on-screen help the lesson therefore ends right after its final
        ' screenshot, while in the printed document a divider separates it from the next lesson.
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 2 is two groups: draw one short line on each pattern, then retype both lines as grade
    ''' reference lines. Both screenshots use the same caption.
    ''' </summary>
    Friend Sub PDSLesson2(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 2: Add Grade Reference Lines", sBodyText)
        Call InsertHelpRow("Grade Reference lines are used for grading a pattern properly when a portion of the pattern has been rotated using Dart Transfer.  To place a Grade Reference line, a line will be created on the pattern and Change Object Properties will be used to designate it as a Grade Reference Line.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Draw Lines", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' This step only applies when the patterns are grouped, and lesson 14 is where grouping is
        ' taught. It keeps the lesson workable for a reader returning to an already grouped file.
        Call AppendNumberedListItemHTML("If the patterns are grouped, choose Select All (SA) and then choose Ungroup (Ctrl-U) from the Objects menu to ungroup the patterns.", sBodyText)
        Call AppendNumberedListItemHTML("To draw a line on the front pattern, choose Line (LI) from the Create menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> near the sideseam at hip of the skirt front to place the first point of the line.", sBodyText)
        Call AppendNumberedListItemHTML("While holding the CTRL key down, move the mouse down, release the CTRL key, and <span class=""txt-dkbluebold"">CLICK</span> to place the second point of the line. ", sBodyText)
        Call AppendNumberedListItemHTML("To draw a line on the back pattern, choose Line (LI) from the Create menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> near the sideseam at hip of the skirt back to place the first point of the line.", sBodyText)
        Call AppendNumberedListItemHTML("While holding the CTRL key down, move the mouse down, release the CTRL key, and <span class=""txt-dkbluebold"">CLICK</span> to place the second point of the line.", sBodyText)
        ' The two lines left selected by this final step are what the next group's Change Object
        ' command acts on. The two groups must therefore stay in this order, with nothing placed
        ' between them that changes the selection.
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to select the first line drawn.  Hold the SHIFT key down and <span class=""txt-dkbluebold"">CLICK</span> to select the second line drawn.", sBodyText)

        Call EndNumberedListRowHTML(sBodyText)


        sImageName = sImagePath & "learning\pds\project\pds21.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Grade Reference Line")
        Call InsertHelpImageDivider(sBodyText)

        '---------------------------------------------------------------------

        Call InsertHelpH4("Change Object Type", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To set the lines as a reference lines, choose Change Object Settings (CH) from the Objects menu.", sBodyText)
        Call AppendNumberedListItemHTML("Check the Change Type box and choose Grade Ref Line from the Object Type drop down box.", sBodyText)
        Call AppendNumberedListItemHTML("Check the Change Color box.  The default grade ref lines color will be displayed.", sBodyText)
        ' The yellow colour the reader is told to expect relies on the Change Color box checked in
        ' the step before.
        Call AppendNumberedListItemHTML("Press the Apply button and the two selected lines will turn yellow to indicate they are now Grade Reference lines.", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button to close the docker.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds22.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Grade Reference Line")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 3 builds the flare. The first group draws and trims a slash line from each side dart
    ''' point to the hem, and the second group rotates each side dart into its slash. The transfer
    ''' steps snap to the slash-line ends, so the slash group has to come first.
    ''' </summary>
    Friend Sub PDSLesson3(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 3: Transfer Darts", sBodyText)
        Call InsertHelpRow("The Dart Transfer tool will be used to develop a flared skirt.  The flared skirt will be created from the straight skirt sloper draft by rotating one of the waist darts into the hemline of the pattern.  The patterns will be separated from each other to make room for the new flare of the hemlines.  Lines will be drawn on the patterns to show where the pattern will be slashed.  The Dart Transfer tool will be used to perform the dart rotation.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Draw Slash Lines", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To draw the slash lines, choose <span class=""txt-dkbluebold"">LINE (LI)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the dart point of the skirt front dart closest to the sideseam.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CTRL KEY</span> down and drag the line down just past the skirt front hemline.  Release the <span class=""txt-dkbluebold"">CTRL KEY</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to place the second point of the line.", sBodyText)
        Call AppendNumberedListItemHTML("Repeat these steps to draw a slash line from the skirt back dart point nearest the sideseam.", sBodyText)
        ' Intersect trims each slash line, which was dragged past the hem, back to the hemline.
        ' This gives the exact end point that the transfer group snaps to first.
        Call AppendNumberedListItemHTML("To trim the new lines to the hemline, choose the <span class=""txt-dkbluebold"">INTERSECT (IN)</span> command from the Design menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the first slash line and then <span class=""txt-dkbluebold"">CLICK</span> on the skirt front hemline to trim the line.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">SPACE BAR</span> to repeat the <span class=""txt-dkbluebold"">INTERSECT (IN)</span> command and trim the second slash line on the skirt back to meet the skirt back hemline.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds31.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Draw Slash Lines")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Transfer Darts", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To rotate the side front dart from the waist to the hem, choose <span class=""txt-dkbluebold"">DART TRANSFER (DT)</span>.", sBodyText)
        ' The four snaps in this list go in a fixed order: the new opening at the hem, the dart
        ' point, and then each waist dart leg. Reordering these items would misstate the tool's
        ' prompt order.
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the end point of the slash line at the skirt front hemline.  This will be the new dart opening.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the dart point connected to the slash line.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the end of one dart leg at the waist.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the end of the other dart leg at the waist.", sBodyText)
        Call AppendNumberedListItemHTML("To select the portion of the skirt to rotate, drag a selection window around the left side of the skirt front including the slash line and the left dart leg of the dart closest to the sideseam.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">APPLY</span> button.", sBodyText)
        ' Entering 100 percent moves the whole dart. Lesson 4 then deletes the dart legs left over
        ' from this transfer.
        Call AppendNumberedListItemHTML("Enter 100% of the dart to transfer.", sBodyText)
        Call AppendNumberedListItemHTML("Select to rotate <span class=""txt-dkbluebold"">CLOCKWISE</span> and press the <span class=""txt-dkbluebold"">APPLY</span> button.  The selected section of the skirt will rotate.", sBodyText)
        ' The back is the mirror image of the front, so it rotates counterclockwise where the
        ' front rotated clockwise.
        Call AppendNumberedListItemHTML("Repeat these steps to rotate the dart on the skirt back.  Note that the skirt back will be  rotated <span class=""txt-dkbluebold"">COUNTER</span> CLOCKWISE.", sBodyText)
        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SAVE (CTRL S)</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds32.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Transfer Darts to Hemline")
        Call InsertHelpImageDivider(sBodyText)

        ' The first image shows the transfer in progress and this second one shows the result.
        ' Only this second image has the print-only divider after it.
        sImageName = sImagePath & "learning\pds\project\pds33.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Darts Transferred to Hemline")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Lesson 4 deletes the waist and hem pieces left broken by the rotation and redraws each as a
    ''' three-point arc on the front and back. Its two redraw sections use H3 headings, while the
    ''' delete section uses H4.
    ''' </summary>
    Friend Sub PDSLesson4(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 4: Redraw Waist and Hemline", sBodyText)
        Call InsertHelpRow("To complete the waistline and hemline of the skirt, the original lines and arcs will be deleted and new arcs will be redrawn.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Delete Objects", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Each selection runs from a dart leg to the side seam: the left leg on the front and the
        ' right leg on the back. These are the portions the lesson 3 rotation moved.
        Call AppendNumberedListItemHTML("To delete the waistline objects, select the front waistline from the left dart leg to the sideseam and the back waistline from the right dart leg to the sideseam.", sBodyText)
        Call AppendNumberedListItemHTML("Hold down the <span class=""txt-dkbluebold"">SHIFT KEY</span> while selecting to build the selection set.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">DELETE KEY</span> to remove these objects.", sBodyText)
        Call AppendNumberedListItemHTML("To delete other objects, select the slash lines, the remaining dart legs from the dart transfer, and the entire front and back hemlines.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">DELETE KEY</span> to remove these objects.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' This note is appended after the list row closes and before the screenshot, so it sits
        ' outside the numbered steps.
        Call InsertHelpNoteHTML("You may have some objects on top of other objects and may need to select and delete more than once.", sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds41.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select and Delete Objects")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH3("Redraw the Waistline", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To redraw the FRONT waistline, choose <span class=""txt-dkbluebold"">ARC (AR)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 1 - the skirt front sideseam at waist.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 2 - the skirt center front at waist.", sBodyText)
        ' Point 3 bulges the waist arc 1 in (2.5 cm) to the left on the front. The back list below
        ' drags the same 1 in to the right. The hem arcs later use 3 in (7.5 cm), which matches
        ' the larger spread opened at the hem.
        Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CTRL KEY</span> down and drag the mouse to the <span class=""txt-dkgraybold"">LEFT</span>. Type 1 (2.5 cm) on the keyboard and press <span class=""txt-dkbluebold"">ENTER</span> to place point 3 - the mid point.", sBodyText)

        ' Front and back arcs share one numbered list of eight items, so the back steps are
        ' numbered 5 to 8 rather than restarting at 1.
        Call AppendNumberedListItemHTML("To redraw the BACK waistline, choose <span class=""txt-dkbluebold"">ARC (AR)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 1 - the skirt back sideseam at waist.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 2 - the skirt center back at waist.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CTRL KEY</span> down and drag the mouse to the <span class=""txt-dkgraybold"">RIGHT</span>.  Type 1 (2.5 cm) on the keyboard and press <span class=""txt-dkbluebold"">ENTER</span> to place point 3 - the mid point.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds42.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Redraw Waistline")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH3("Redraw the Hemline", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To redraw the FRONT hemline, choose <span class=""txt-dkbluebold"">ARC (AR)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 1 - the skirt front sideseam at hem.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 2 - the skirt center front at hem.", sBodyText)
        ' The hem mid point is pushed 3 in (7.5 cm) left on the front and, in the matching back
        ' step, 3 in to the right.
        Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CTRL KEY</span> down and drag the mouse to the <span class=""txt-dkgraybold"">LEFT</span>. Type 3 (7.5 cm) on the keyboard and press <span class=""txt-dkbluebold"">ENTER</span> to place point 3 - the mid point.", sBodyText)
        Call AppendNumberedListItemHTML("To redraw the BACK hemline, choose <span class=""txt-dkbluebold"">ARC (AR)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 1 - the skirt back sideseam at hem.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to point 2 - the skirt center back at hem.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CTRL KEY</span> down and drag the mouse to the <span class=""txt-dkgraybold"">RIGHT</span>.  Type 3 (7.5 cm) on the keyboard and press <span class=""txt-dkbluebold"">ENTER</span> to place point 3 - the mid point.", sBodyText)
        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SAVE (CTRL S)</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds43.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Redraw Hemline")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 5 has no subheading: a single numbered list and one screenshot follow the intro row.
    ''' </summary>
    Friend Sub PDSLesson5(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 5: True the Darts", sBodyText)
        Call InsertHelpRow("Trueing the darts will close the darts' ends with the proper shape for folding and pressing into place in the constructed garment.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To true the front dart, choose the True Dart (TD) command from the Design menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the horizontal line attached to the right dart leg at the waistline on the skirt front.  This is the direction the dart will fold when sewn.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the end of the right dart leg.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the dart point.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the left dart leg at the waistline.", sBodyText)
        ' Repeat Steps 1-5 refers to the first five items of this same list. Any item inserted
        ' above it shifts the reference, so this text must be updated along with it.
        Call AppendNumberedListItemHTML("Repeat Steps 1-5 to true the back waist dart.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds51.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "True the Darts")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 6 measures the waist and then draws the waistband rectangle. The front and back waist
    ''' segments selected in the first group add up to half the waist, and multiplying by 2 gives
    ''' the full waistband length.
    ''' </summary>
    Friend Sub PDSLesson6(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 6: Draft the Waistband", sBodyText)
        Call InsertHelpRow("In the process for drafting the waistband, the waist of the skirt front and back will be measured and multiplied by 2.  A rectangle will be drawn for the waistband pattern.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Measure the Waistline", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To measure the waistline, choose Tape Measure (TM) from the Measure menu.  The Tape Measure docker will appear.", sBodyText)
        Call AppendNumberedListItemHTML("To select the objects to measure, select the line to the right of the dart on the skirt front waistline.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the SHIFT key down and <span class=""txt-dkbluebold"">CLICK</span> to select the arc to the left of the dart on the skirt front.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the SHIFT key down and <span class=""txt-dkbluebold"">CLICK</span> to select the line to the left of the dart on the skirt back.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the SHIFT key down and <span class=""txt-dkbluebold"">CLICK</span> to select the arc to the right of the dart on the skirt back waistline.", sBodyText)
        ' The four segments picked in the preceding steps make up the two halves of the front and
        ' back waist, which is why the #1 total is half the waistline.
        Call AppendNumberedListItemHTML("Press the #1 button on the Tape Measure docker.  This is the length of half of the waistline of the skirt.", sBodyText)
        Call AppendNumberedListItemHTML("Type a 2 next to the # 2 button on the Tape Measure docker.", sBodyText)
        Call AppendNumberedListItemHTML("Press the * (multiply) sign to multiply the two values together.   This will be the finished length of the waistband.  Write the number down.  Press the X button to close the Tape Measure docker.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds61.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Measure Waistline")
        Call InsertHelpImageDivider(sBodyText)
        '--------------------------------------------------------------------------
        Call InsertHelpH4("Draw the Waistband", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose Zoom Out (ZO) from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("To draw the waistband, choose the Rectangle (RE) command from the Create menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> above the skirt front and back patterns to place the first corner of the rectangle.", sBodyText)
        Call AppendNumberedListItemHTML("Drag the rectangle to the right and up and let go of the mouse.", sBodyText)
        ' The rectangle is 28.75 in by 3 in, or 73 cm by 7.5 cm. Lesson 9 derives the waistband's
        ' center notch distance from this 28.75, and lesson 8's extension is added to its right
        ' end. A change here affects both.
        Call AppendNumberedListItemHTML("Type 28.75, 3 (73,7.5 if working in centimeters) on the command line and press the Enter key on your keyboard.  The rectangle should draw 28.75 inches (73 cm) long and 3 inches (7.5 cm) high.", sBodyText)
        Call AppendNumberedListItemHTML("To center the patterns on screen, choose the Zoom All (ZA) command from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds62.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Enter Rectangle Dimensions on Command Line")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\pds\project\pds63.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Draw Waistband")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 7 is one ten-item list followed by five screenshots, one for each piece's selection
    ''' and the command result. Each image has a divider after it except the last, which gets one
    ''' only in the printed document.
    ''' </summary>
    Friend Sub PDSLesson7(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 7: Add Seam Allowances", sBodyText)
        Call InsertHelpRow("Seam allowances will be added to the patterns using the Select Adjoining and Seam Allowances commands.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To select the sew lines on the front pattern, choose Select Adjoining (SJ) from the Select menu.", sBodyText)
        ' Select Adjoining can also pick up the dart legs, which must not get seam allowances. The
        ' next item tells the reader to deselect them before the command is applied.
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center front line of the skirt front.  The sew lines will become selected.  <strong>Deselect the dart legs if they are also selected with Select Adjoining.</strong>", sBodyText)
        Call AppendNumberedListItemHTML("Hold the SHIFT key down as you <span class=""txt-dkbluebold"">CLICK</span> on each dart leg to deselect it.", sBodyText)
        Call AppendNumberedListItemHTML("To add the seam allowances, choose the Seam Allowances (SL) command from the Design menu.", sBodyText)
        ' This 0.5 in (1.5 cm) allowance is the one counted into lesson 9's 15 in notch distance.
        Call AppendNumberedListItemHTML("Select 0.5 inches (1.5 cm) for the seam allowances distance and press the Apply button.", sBodyText)
        ' The step numbers in this item and in the waistband item below refer to positions within
        ' this list. Inserting or reordering items means rechecking both references.
        Call AppendNumberedListItemHTML("Repeat Steps 1-4 to add seam allowances to the skirt back.", sBodyText)
        ' The right side of the waistband is left without an allowance here. Lesson 8 offsets that
        ' right line to form the extension.
        Call AppendNumberedListItemHTML("To select the sew lines on the waistband, hold the SHIFT key down and <span class=""txt-dkbluebold"">CLICK</span> to select the top, left, and bottom lines of the waistband.", sBodyText)
        Call AppendNumberedListItemHTML("Repeat Steps 3 and 4 to add seam allowances to the waistband.", sBodyText)
        Call AppendNumberedListItemHTML("To center the patterns on screen, choose the Zoom All (ZA) command from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds71.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Skirt Front")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds72.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Skirt Back")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds73.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Waistband")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds74.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seam Allowances")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds75.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Seam Allowances")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 8 offsets the waistband's right line outward by 3 in (7.5 cm) as a cut line, then
    ''' intersects the top and bottom cut lines with it to close the shape.
    ''' </summary>
    Friend Sub PDSLesson8(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 8: Add Waistband Extension", sBodyText)
        Call InsertHelpRow("The Offset (OF) tool will be used to create a 3 in (7.5 cm) extension for the waistband.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The Offset docker stays open after Apply, which is why the next two items can place the
        ' line straight away and only then close the docker.
        Call AppendNumberedListItemHTML("To create the extension, choose Offset (OF) from the Design menu.  Select Cut Line from the Object Type drop down box.  Enter 3 (7.5 cm) for the offset distance and press the Apply button.  The Offset docker will remain on the screen. ", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the right line of the waistband and move the mouse to the right.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> down to place the offset line.", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button on the Offset docker to close it.", sBodyText)
        Call AppendNumberedListItemHTML("To connect the horizontal cut lines of the waistband to the vertical line, choose the Intersect (IN) command from the Design menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the top cut line of the waistband.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the offset line.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Space Bar to repeat the Intersect command.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the bottom cut line of the waistband.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the offset line.", sBodyText)
        ' The first two intersects run the cut lines out to the offset line. This step then
        ' stretches the offset line to meet them.
        Call AppendNumberedListItemHTML("Repeat the Intersect (IN) command to extend the offset line up to the top and down to the bottom cut lines.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds81.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Offset (OF) Tool")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds82.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Waistband Extension")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds83.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Intersect Objects")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Lesson 9 places T notches in three groups: front side seam, back side seam and waistband
    ''' center. The groups appear one after another with no images between them, and a single
    ''' screenshot closes the lesson.
    ''' </summary>
    Friend Sub PDSLesson9(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 9: Add Notches", sBodyText)
        Call InsertHelpRow("T-shaped notches will be placed on the sideseams of the skirt using the Notches (NT) tool.  The back notch will be flipped to place it in the correct direction.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Place Notch on Skirt Front", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To place a notch on the skirt front sideseam, <span class=""txt-dkbluebold"">CLICK</span> to select the sideseam cut line below the hip curve on the skirt front.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Notches (NT) from the Symbols menu. ", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the top point of the selected line.", sBodyText)
        ' A distance of 0 puts the notch exactly at the snapped top point of the selected line.
        ' The 0.25 in (0.6 cm) depth and width are repeated in the other two groups.
        Call AppendNumberedListItemHTML("Select the T Notch, enter 0.25 (0.6 cm) for the depth and width.  Enter 0 for the distance, and press Apply.", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button on the docker to close it.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Place Notch on Skirt Back", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To place a notch on the skirt back sideseam, <span class=""txt-dkbluebold"">CLICK</span> to select the sideseam cut line below the hip curve.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Notches (NT) from the Symbols menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the top point of the selected line.", sBodyText)
        Call AppendNumberedListItemHTML("Select the T Notch, enter 0.25 (0.6 cm) for the depth and width and enter 0 for the distance, and press Apply.", sBodyText)
        Call AppendNumberedListItemHTML("Zoom in to the area of the back notch.  Choose Zoom Window (ZW) from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("Drag a zoom window around the back notch.", sBodyText)
        Call AppendNumberedListItemHTML("Select the back notch.  Drag a selection window around the back notch to select it.", sBodyText)
        ' Only the back notch is flipped. It is placed the same way as the front notch, but on the
        ' back it points outward until flipped to the inside.
        Call AppendNumberedListItemHTML("Press the Flip Notch button on the Notches docker to flip the notch to the inside of the pattern.", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button on the docker to close it.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Place Notch on Waistband", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To place a notch in the middle of the waistband, <span class=""txt-dkbluebold"">CLICK</span> to select the bottom cut line on the waistband.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Notches (NT) from the Symbols menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the left end of the selected line.", sBodyText)
        ' The 15 in distance is derived from earlier lessons. Half of the 28.75 in waistband from
        ' lesson 6 is 14.375 in, and adding lesson 7's 0.5 in allowance gives 14.875 in, which the
        ' text rounds to 15. In metric, 73 / 2 + 1.5 = 38 cm, shown as 38.1 cm, which is 15 in
        ' exactly.
        Call AppendNumberedListItemHTML("Select T Notch, enter 0.25 (0.6 cm) for the depth and width.  Enter 15 (38.1 cm) for the distance and press the Apply button.  (A distance of 15 is one half the length of the waistband plus the seam allowance.)", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button on the docker to close it.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds91.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Notches")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 10 strips the sew lines in three steps: retype the dart lines, select every sew line
    ''' by type and delete them, then reattach the dart lines to the waist cut line. The retype step
    ''' comes first so that, once they are no longer sew lines, the Sewlines filter does not select
    ''' and delete the dart legs.
    ''' </summary>
    Friend Sub PDSLesson10(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 10: Remove Sew Lines", sBodyText)
        Call InsertHelpRow("These patterns will be used later for the Made to Fit and Grading projects.  For this reason, the sew lines will be removed.  The Selection Filter will be used to identify the sew lines from the rest of the objects on screen.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Change Dart Legs", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The dart centers are retyped along with the legs, so the dart centers also stay out of
        ' the sew-line selection.
        Call AppendNumberedListItemHTML("Select the front and back dart legs and dart centers.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Change Object Properties (CH) from the Objects menu.", sBodyText)
        Call AppendNumberedListItemHTML("Check the Change Type box and select Dart Legs from the drop down box.", sBodyText)
        Call AppendNumberedListItemHTML("Check the Change Color box.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Apply button to set the selected objects as dart legs.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds101.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Change Dart Legs")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Delete Sew Lines", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose Select Objects by Type (TF) from the Select menu.", sBodyText)
        ' All sew lines become selected here, which is why the dart lines have to be retyped in
        ' the group before.
        Call AppendNumberedListItemHTML("Check the Sewlines check box and press Apply.  All sew lines will become selected.", sBodyText)
        Call AppendNumberedListItemHTML("To delete the sew lines, press the Delete key on the keyboard.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds102.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Objects by Type")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\pds\project\pds103.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Delete Sew Lines")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH4("Redraw Dart Legs", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Zoom into the front dart to re-shape the dart ends.  Choose Zoom Window (ZW) from the Zooms menu.", sBodyText)
        Call AppendNumberedListItemHTML("Drag a zoom window around the top of the dart legs and waistline on the skirt front.", sBodyText)
        Call AppendNumberedListItemHTML("Move the end points of the dart legs to the waistline.  Choose the Move Point (MP) tool from the Tools menu.", sBodyText)
        ' With the sew lines gone, the dart legs end short of the cut line. Move Point snaps each
        ' end up onto the waistline.
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the end point of one dart leg and then <span class=""txt-dkbluebold"">SNAP</span> to the point on the waistline directly above it to connect the dart leg to the cut line.", sBodyText)
        ' Steps 3 and 4 are the Move Point and snap items of this list. The reference depends on
        ' their position, so keep it in step with any change to the list.
        Call AppendNumberedListItemHTML("Repeat Steps 3 and 4 to connect each dart leg and dart center to the waistline on the front and back patterns.  Use Zoom All and Zoom Window to aid in moving around the screen.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds104.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Redraw Dart Legs")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 11 places one drill-hole symbol at each dart point with Place Symbols. The two
    ''' screenshots share the same caption.
    ''' </summary>
    Friend Sub PDSLesson11(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 11: Add Drill Holes", sBodyText)
        Call InsertHelpRow("Apparel manufacturers use drill holes for marking dart points to aid garment construction.  Drill hole symbols will be added at the dart points on the front and back patterns.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To add the drill holes, choose Place Symbols (PS) from the Symbols menu.", sBodyText)
        Call AppendNumberedListItemHTML("Select Drill Holes from the drop down box at the top of the docker.", sBodyText)
        Call AppendNumberedListItemHTML("Enter 0.25 (0.5 cm) as the diameter of the drill hole.", sBodyText)
        ' The Place button is pressed once before each snap. Each press places one symbol, so the
        ' front and back each get their own press-and-snap pair.
        Call AppendNumberedListItemHTML("Press the Place button on the Place Symbols docker.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the dart point on the skirt front.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Place button on the Place Symbols docker.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">SNAP</span> to the dart point on the skirt back.", sBodyText)
        Call AppendNumberedListItemHTML("Close the docker.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds111.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Drill Holes")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\pds\project\pds112.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Drill Holes")
        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 12 draws three lines, two vertical and one horizontal on the waistband, by repeating
    ''' the first four items. It then retypes all three at once as grainlines.
    ''' </summary>
    Friend Sub PDSLesson12(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 12: Add Grainlines", sBodyText)
        Call InsertHelpRow("Grainlines are used to align the patterns to the fabric grain during the Marker Layout process.  Grainlines will be added to all patterns.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To draw a vertical line on the front pattern, choose Line (LI) from the Create menu.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> near the top of the center front line on the skirt front to place the first point.", sBodyText)
        Call AppendNumberedListItemHTML("Hold the CTRL key down and drag the mouse down near the hemline.", sBodyText)
        Call AppendNumberedListItemHTML("Relese the CTRL key and <span class=""txt-dkbluebold"">CLICK</span> to place the second point.", sBodyText)
        ' Steps 1 through 4 are the first four items of this list, the line-drawing sequence. This
        ' item and the next depend on that numbering.
        Call AppendNumberedListItemHTML("To draw a vertical line on the back pattern, repeat Steps 1 through 4.", sBodyText)
        Call AppendNumberedListItemHTML("To draw a horizontal line on the waistband, repeat Steps 1 through 4.", sBodyText)
        ' All three new lines must be in one selection set, because the next items change their
        ' type in a single Apply.
        Call AppendNumberedListItemHTML("To build the selection set, hold the SHIFT key down and select the three lines just drawn.", sBodyText)
        Call AppendNumberedListItemHTML("To set the lines as grainlines, choose Change Object Settings (CH) from the Utilities menu.", sBodyText)
        Call AppendNumberedListItemHTML("Check the Object Type box, choose Grainline and press  Apply.", sBodyText)
        Call AppendNumberedListItemHTML("Press the X button to close the docker.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Save (FS) from the File menu.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds121.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Grainlines")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 13 repeats the same three text steps for the front, back and waistband, each under
    ''' its own H3 with its own screenshot. A final overview image follows. Only the waistband group
    ''' ends with a save.
    ''' </summary>
    Friend Sub PDSLesson13(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 13: Add Text", sBodyText)
        Call InsertHelpRow("Pattern labels can be added to each pattern using the <span class=""txt-dkbluebold"">TEXT (TE)</span> tool.", sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH3("Skirt Front Text", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">TEXT (TE)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> inside the SKIRT FRONT.", sBodyText)
        ' The label wording is not in the text. The reader copies it from the screenshot that
        ' follows each group, so changing a label means updating that image.
        Call AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=""txt-dkgreenbold"">APPLY</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds131.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Skirt Front")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH3("Skirt Back Text", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">TEXT (TE)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> inside the SKIRT BACK.", sBodyText)
        Call AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=""txt-dkgreenbold"">APPLY</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds132.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Skirt Back")
        Call InsertHelpImageDivider(sBodyText)
        '---------------------------------------------------------------------
        Call InsertHelpH3("Waistband Text", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">TEXT (TE)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> inside the WAISTBAND.", sBodyText)
        Call AppendNumberedListItemHTML("Enter the text shown below, make font settings, as desired and press <span class=""txt-dkgreenbold"">APPLY</span>.", sBodyText)
        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SAVE (CTRL S)</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds133.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Text to Waistband")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds134.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Add Text")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 14 opens with a bullet list rather than a numbered one. The bullet row takes only the
    ''' column span, and each item gets its arrow colour from a fresh GetArrowColor call.
    ''' </summary>
    Friend Sub PDSLesson14(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 14: Grouping Patterns", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Before printing the patterns, they will be grouped separately to create one unit for each pattern.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Grouped patterns are easier to move on the print screen to reduce the number of pages to print.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' This note is a plain help row with a red NOTE span, not a call to InsertHelpNoteHTML. It
        ' is appended between the bullet row and the numbered steps.
        Call InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span>  You must select and group each pattern separately so they can be moved around on the print screen.", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("To group the lines and arcs of the skirt front pattern, drag a selection window around the skirt front pattern.", sBodyText)
        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">GROUP PATTERNS (CTRL G)</span>.", sBodyText)
        Call AppendNumberedListItemHTML("When the pattern is grouped, you will see a star in the center and the construction points will no longer be visible.", sBodyText)
        ' One group is made per pattern, three in all. Lesson 15 moves and rotates each group on
        ' its own on the print screen, which needs the patterns kept separate.
        Call AppendNumberedListItemHTML("Repeat to group the skirt back and waistband patterns.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds141.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ungrouped Patterns")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds142.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Grouped Patterns")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Lesson 15 is the longest routine and has six H3 groups: printer settings, selecting
    ''' patterns, arranging them, choosing pages, printing to a PDF file and opening that file. The
    ''' groups are separated by long rule comments, and most have more than one screenshot.
    ''' </summary>
    Friend Sub PDSLesson15(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 15: Print Patterns", sBodyText)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Whether printing the patterns on a home printer or plotting the patterns on a commercial plotter, the steps for printing are the same.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Settings, such as paper size and orientation, can be set as desired.", sBodyText)
        ' The legal 8.5 X 14 size named here is the one chosen in the printer settings group
        ' below. Both mentions should change together.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "This lesson will use legal size, 8.5 X 14 paper; however, you may choose whatever paper size you have in the paper size box.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' This note is a plain row with a red NOTE span and inline tags. It points the reader to
        ' another help article by its title, so that title must match the article's actual name.
        Call InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> We recommend that you print your patterns to a PDF file  before sending them to the printer so they can be checked for accuracy.  Review the Article - <strong>Printing to PDF</strong> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        '=================================================================================
        Call InsertHelpH3("Make Printer Settings", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">PRINT/PLOT (CTRL P)</span>", sBodyText)
        Call AppendNumberedListItemHTML("On the <span class=""txt-dkbluebold"">PRINTER PROPERTIES</span> screen, select <span class=""txt-dkgraybold"">MICROSOFT PRINT TO PDF</span> (or another PDF writer such as CutePDF or Adobe PDF) for the printer name.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkgreenbold"">PROPERTIES</span> button.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">ADVANCED</span> button.", sBodyText)
        Call AppendNumberedListItemHTML("To set the paper size to 8.5 X 14, choose <span class=""txt-dkbluebold"">LEGAL</span> for the paper size (or equivalent, as desired).", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">OK</span> button on the Advanced Properties screen.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">OK</span> button on the Document Properties screen.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">OK</span> button on the Print Properties screen.", sBodyText)
        Call AppendNumberedListItemHTML("The <span class=""txt-dkbluebold"">Cameo PRINT</span> screen will appear with the patterns placed on a grid.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds151.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Printer Name")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds152.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Press Advanced Button")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds153.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Legal Paper Size")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds154.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call InsertHelpImageDivider(sBodyText)

        ' The toolbar screenshots in this lesson are named after the toolbar rather than following
        ' the pds-plus-number pattern.
        sImageName = sImagePath & "learning\pds\project\pdsprinttoolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen Toolbar")
        Call InsertHelpImageDivider(sBodyText)
        '=================================================================================
        Call InsertHelpH3("Selecting Patterns", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Selecting a pattern is a prerequisite for the next group, where each pattern is flipped,
        ' rotated and moved while selected.
        Call AppendNumberedListItemHTML("To move and arrange patterns on the <span class=""txt-dkbluebold"">PRINT SCREEN</span> and print on the fewest number of pages, patterns must first be selected.", sBodyText)
        Call AppendNumberedListItemHTML("With <span class=""txt-dkbluebold"">SELECT PATTERN</span> set in the drop-down box, <span class=""txt-dkbluebold"">CLICK</span> on a pattern to select it.  It will turn <span class=""txt-dkredbold"">RED</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pdspatterntoolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Pattern on Print Screen Toolbar")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\pds\project\pds155.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Selected")
        Call InsertHelpImageDivider(sBodyText)
        '=================================================================================
        Call InsertHelpH3("Arrange Patterns", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the skirt BACK pattern to select it.", sBodyText)
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">FLIP VERT</span> button on the toolbar.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> the skirt FRONT pattern to select it.", sBodyText)
        ' Two presses give 180 degrees, and the waistband step below gives 90 degrees with one
        ' press, so each press rotates by 90 degrees. Keep both items consistent if either
        ' changes.
        Call AppendNumberedListItemHTML("Press the <span class=""txt-dkbluebold"">ROTATE</span> button on the toolbar <span class=""txt-dkgraybold"">TWICE</span> to rotate the pattern 180 degrees.", sBodyText)
        Call AppendNumberedListItemHTML("Move the front skirt to the left nearer the back skirt.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the waistband pattern and press the <span class=""txt-dkbluebold"">ROTATE</span> button on the toolbar <span class=""txt-dkgraybold"">ONCE</span> to rotate the pattern 90 degrees.", sBodyText)
        Call AppendNumberedListItemHTML("Select each pattern and position the patterns as shown below.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds156.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Arrange Patterns")
        Call InsertHelpImageDivider(sBodyText)
        '=================================================================================
        Call InsertHelpH3("Select Pages to Print", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Switching the toolbar drop-down from Select Pattern to Select Page changes what a click
        ' on the print screen picks.
        Call AppendNumberedListItemHTML("To select the tiles to print, choose Select Page from the drop-down box.", sBodyText)
        Call AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> inside each rectangle to select it as shown below.  Selected pages will turn YELLOW.", sBodyText)
        ' The YELLOW highlight set in the item above decides what gets printed. Any page left
        ' unselected is left out of the PDF.
        Call AppendNumberedListItemHTML("ONLY the pages in YELLOW will be printed.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pdspagetoolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Page on Print Screen Toolbar")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds157.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Selected Pages to Print")
        Call InsertHelpImageDivider(sBodyText)
        '=================================================================================
        Call InsertHelpH3("Print Patterns", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Press <span class=""txt-dkgreenbold"">PRINT</span> to create the PDF file with the selected pages and press YES.", sBodyText)
        Call AppendNumberedListItemHTML("When the <span class=""txt-dkbluebold"">SAVE PRINT OUTPUT AS</span> screen appears, enter a file name, select the location to save the PDF file, and press <span class=""txt-dkgreenbold"">SAVE</span>.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)
        ' This note is appended after the print steps close and before their two screenshots, so
        ' it sits between the list and its images.
        Call InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> Please be certain to note where you are saving the PDF file so that you can open it in Adobe Reader.", sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds158.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\pds\project\pds159.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Print Output As Screen")
        Call InsertHelpImageDivider(sBodyText)
        '=================================================================================
        Call InsertHelpH3("Open PDF File in Adobe Reader", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Call AppendNumberedListItemHTML("Open <span class=""txt-dkgreenbold"">Windows File Manager</span> and browse to the location where you saved the PDF file and double <span class=""txt-dkbluebold"">CLICK</span> on it to open it in Adobe Reader.", sBodyText)
        ' The on-screen check happens before printing to paper, which is the reason given in the
        ' opening note of this lesson for going through a PDF first.
        Call AppendNumberedListItemHTML("Check each page and then send the document to your printer.", sBodyText)
        Call AppendNumberedListItemHTML("Each page will have registration marks in each corner and row and column numbers at the bottom.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        ' This last screenshot gets its closing divider only in the printed document, as in the
        ' other lessons.
        sImageName = sImagePath & "learning\pds\project\pdsPDF.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "PDF Pattern File Open in Adobe Reader")

        If gbPrintDoc Then Call InsertHelpImageDivider(sBodyText)
    End Sub

End Module
