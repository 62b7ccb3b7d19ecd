''' <summary>
''' Builds the body text for the pattern-drafting and pocket lessons. Every Friend sub takes one
''' caller-owned string by reference and passes it, in reading order, through help-formatting calls
''' for intro rows, headings, notes, bullet and numbered lists, and captioned images. The subs share
''' only three module fields: the read-only image folder, the column span value and the scratch
''' field sImageName. No lesson reads anything another lesson leaves behind, so a caller may run
''' them in any order and any number of times. Every list is opened and closed in a matched pair.
''' Each image path is the base folder plus a lesson subfolder and file name, assigned just before
''' that image is placed.
''' </summary>
Module modPDSClasses
    ''' <summary>
    ''' Scratch holder for the full path of the image about to be placed. Every sub overwrites it
    ''' immediately before each PlaceArticleImageBelow call and reads it only in that call. No
    ''' lesson depends on the value an earlier image or another lesson left in it. Because a
    ''' module-level Dim is private to the module, no other code reads it either.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Root folder for all lesson images. It ends in a backslash so the relative paths below can
    ''' start directly with their subfolder. As a module field initializer it is evaluated once,
    ''' before the module's members are first used. gsSystemPath must already hold its final value
    ''' by then; later changes to gsSystemPath are not picked up. Example: if gsSystemPath held
    ''' C:\Prog, the first seam image below would resolve to
    ''' C:\Prog\Help\Images\Classes\addseams\addseams.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Classes\"
    ''' <summary>
    ''' Column span passed unchanged as the first or second argument of every bullet and numbered
    ''' list opener in this module. Editing this single value changes the layout of all lists in all
    ''' lessons at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Garment Design Classes"

    ''' <summary>
    ''' Emits the seam allowance lesson: a list of questions that decide allowance width, two
    ''' overview images, then the drafting steps split into several numbered lists with a figure
    ''' after each. The step text cites figures by number (Fig. 2 to Fig. 6). Those numbers line up
    ''' only because each image is placed directly after the steps that mention it. Moving a
    ''' PlaceArticleImageBelow call, or renumbering its caption, breaks those cross references.
    ''' </summary>
    Friend Sub HelpAddSeams(ByRef sBodyText As String)

        ' The intro sentence ends in a colon and is completed by the bullet list that follows, so
        ' this row and the list must stay next to each other.
        InsertHelpRow("Several factors influence the width of seam allowances placed around the perimeter of the pattern.  These factors include:", sBodyText)

        ' The bullet list is bracketed by CreateBulletListRowHTML and EndBulletListRowHTML, and
        ' every AppendBulletItemHTMLArrow call in the module sits between such a pair.
        ' GetArrowColor is called again for each item rather than once per list. The colour
        ' argument is therefore whatever it returns at the moment each item is added.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "is the seam line a point of stress or strain?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "is the seam line a common alteration seam?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "is the fabric woven and prone to raveling?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "is the fabric stretchy or elasticized making alterations unnecessary?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "will a larger or smaller seam allowance press better?", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "will a smaller seam allowance accommodate more efficient fabric utilization?", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Worked path: sImagePath ends in a backslash and this literal begins with the subfolder
        ' name, so the concatenation yields ...\Help\Images\Classes\addseams\addseams.png with one
        ' separator at each joint. Every image in the module is built the same way, sImagePath
        ' followed by a path relative to it.
        sImageName = sImagePath & "addseams\addseams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Seam Allowance Guidelines")
        ' A divider follows each image in this lesson that has more content after it. The last
        ' image, Figure 6, is placed without one because nothing follows it inside this sub.
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "addseams\seams1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Seam Allowances")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Adding Seam Allowances", sBodyText)

        ' Every numbered list in this module is opened with True as its first argument, so any
        ' other mode that argument might select is never used by these lessons. Each list is
        ' closed before the next image is placed, so the figure appears between groups of steps
        ' rather than inside a list.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) And open the Bodice_Front file from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FS) And save the file As Seam_Allowances In the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("True the dart As described In the True Darts Class.", sBodyText)
        ' This lesson uses three allowance widths: 1 in at center front, 0.25 in at the neckline
        ' (step on the neck curve) and 0.5 in at the waistline (next list). The metric values
        ' follow 2.5 cm per inch, with the neckline rounded: 0.25 × 2.5 = 0.625, shown as .6. When
        ' a width is edited, both units in the same sentence need to change together.
        AppendNumberedListItemHTML("Choose Offset (Of) And enter 1 (2.5 cm) For the seam allowance And press Apply.", sBodyText)
        AppendNumberedListItemHTML("CLICK On line 1, the center front line (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse To the right Of the center front line And CLICK To place line 1a, the offset line (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Press the Space bar To repeat Offset (Of).  The Offset docker will remain open.", sBodyText)
        AppendNumberedListItemHTML("Change the seam allowance To 0.25 (.6 cm), press Apply, And CLICK On line 2, the lower neck curve.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse up above the neckline And CLICK To place line 2a (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Press the Space bar To repeat Offset (Of).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "addseams\seams2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Offset lines And arcs")
        InsertHelpImageDivider(sBodyText)

        ' The waistline and perimeter steps start a new numbered list rather than continuing the
        ' previous one. Figure 2 has to appear between the neckline steps and these waistline
        ' steps, which refer back to it.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Change the seam allowance To 0.5 (1.25 cm) , press Apply, And CLICK On line 3, the waistline.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse down below the waistline And CLICK To place line 3a (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Continue around the perimeter Of the pattern And offset Each seam line (Fig. 3).", sBodyText)
        ' The Intersect sequence starts here with a click on the line below the waistline. It is
        ' finished in the next list, after Figure 3, with a click on the line right of center
        ' front.
        AppendNumberedListItemHTML("After Each seam line has been offset, choose Intersect (In) And CLICK On 1, the line below the waistline.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "addseams\seams3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3.  Offset perimeter Of pattern")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("CLICK On line 2, the line To the right Of center front (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Press the Space bar To repeat Intersect (In) And CLICK On line 2 And Then CLICK On line 1 (Fig. 4).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "addseams\seams4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Intersect waistline And center front seams")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' This list carries the reader from a single trimmed corner to the whole perimeter, and
        ' the save step refers to Figure 5. That is why Figure 5 follows this list directly.
        AppendNumberedListItemHTML("Repeat the Intersect command To trim And extend the offset lines As shown In Figure 5.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) To save the final pattern  (Fig. 5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "addseams\seams5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. The finished pattern")
        InsertHelpImageDivider(sBodyText)

        ' The mitred-corner alternative is given as a note placed before its image, so the reader
        ' meets the option before seeing Figure 6. That image call ends the lesson with no divider
        ' after it.
        InsertHelpNoteHTML("Corners can be mitred, if desired, by drawing a line connecting each offset line instead of intersecting the objects (Fig. 6).", sBodyText)

        sImageName = sImagePath & "addseams\seams6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Mitered corners")

    End Sub

    ''' <summary>
    ''' Emits the dart-design lesson in three parts. First it moves a single dart to the shoulder
    ''' with Dart Transfer; then it shows a gallery of the other single-dart locations; finally it
    ''' builds a two-dart side/waist bodice. Figure numbering restarts at 1 in each worked section,
    ''' so a caption's number is unique only within its heading. A new figure must be numbered
    ''' within the section it is added to, and the step text in that section updated to match.
    ''' </summary>
    Friend Sub DesignWithDarts(ByRef sBodyText As String)

        ' The prerequisite note is the first call, so it appears above the lesson's first heading.
        InsertHelpNoteHTML("Review the class - Anatomy of the Dart -  before working through this lesson.", sBodyText)
        InsertHelpH3("Single Dart Bodice", sBodyText)

        InsertHelpRow("One bodice dart is placed on any seam line along the perimeter of the bodice front.  The Dart Transfer (DT) tool is used to move darts to new locations to create different styles.", sBodyText)

        sImageName = sImagePath & "designdarts\SingleDartBodices.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Single Dart Bodices")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\DartsAll.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Single Dart Bodices")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Shoulder Darts", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The shoulder dart section starts from the waist dart bodice and saves under a new name.
        ' The transfer and the deletions that follow then change only the new copy.
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Waist_Dart_Bodice_Front from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Shoulder_Dart_Bodice in the Patterns\Examples folder.", sBodyText)
        ' Locate Points measures from the snapped end of the selected line. Snapping to 1a, the
        ' shoulder/armscye corner, makes the distance entered in the next list count inward from
        ' the armhole along the shoulder.
        AppendNumberedListItemHTML("Select the shoulder line, choose Locate Points (LP) and SNAP to point 1a, the shoulder/armscye intersection (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Locate New Dart Opening")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Enter the distance as the desired location for the dart and press Apply to place the point.", sBodyText)
        AppendNumberedListItemHTML("Choose Dart Transfer (DT) and follow the command line.", sBodyText)
        ' Dart Transfer expects four snaps in a fixed order: the new opening, the dart point, then
        ' each dart leg end. The same order appears in every Dart Transfer step in this module
        ' (shoulder, side/waist, French dart and culottes). Wording changes to any of them should
        ' keep it.
        AppendNumberedListItemHTML("SNAP to point 1a, the point for the new dart opening on the shoulder; SNAP to point 1b, the dart point; SNAP to point 1c, the end of one dart leg and then SNAP to point 1d, the end of the other dart leg.  (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Snaps for Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 3 and press OK.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Select objects for Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Transferring 100% moves the whole waist dart to the shoulder, which is why a later step
        ' deletes both waist dart legs. The two-dart section below transfers only 50% and keeps
        ' the waist legs.
        AppendNumberedListItemHTML("Enter 100% for the percentage to transfer, choose COUNTER clockwise, and press Apply (Fig. 4).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Dart transferred to shoulder")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' After the transfer only one shoulder leg is present, so a line from the shoulder point
        ' 1a to the dart point 1b supplies the second leg shown in Figure 5.
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a, the shoulder line and then SNAP to point 1b, the dart point to draw new dart leg (Fig. 5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Draw right shoulder dart leg")
        InsertHelpImageDivider(sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete both waist dart legs and the standard point placed.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern (Fig. 6).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\shoulder6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. The finished pattern")
        InsertHelpImageDivider(sBodyText)

        ' This section has no steps of its own. It points back to the shoulder dart procedure and
        ' then places one image per location in the order the heading names them: armscye, French,
        ' neckline, center, side.
        InsertHelpH3("Armscye, French, Neckline, Center, and Side Darts", sBodyText)
        InsertHelpRow("The process for transferring darts to other locations on the bodice front is the same as the process for the Shoulder Dart just illustrated.  The location for the new dart opening and the objects selected to rotate will vary based on the desired dart location.", sBodyText)
        InsertHelpRow("Figure 1 indicates the new dart opening location.", sBodyText)
        InsertHelpRow("Figure 2 indicates the objects to be selected for rotation.", sBodyText)
        InsertHelpRow("Figure 3 displays the finished pattern.", sBodyText)
        sImageName = sImagePath & "designdarts\armscye1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Armscye Darts")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\french1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "French Darts")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\neckline1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Neckline Darts")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\center1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Center Darts")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\side1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Side Bust Darts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Two Dart Bodices", sBodyText)
        ' The two-dart section opens the same starting bodice as the shoulder section. It can
        ' therefore be followed on its own, without completing the single-dart steps first.
        InsertHelpRow("Two bodice darts are each placed on different seam lines around the bodice perimeter.  This lesson will demonstrate creating the side/waist dart bodice that will be saved and used as a sloper for subsequent designs.", sBodyText)

        InsertHelpH3("Side Bust/Waist Darts", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Waist_Dart_Bodice_Front from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Side Waist_Dart_Sloper in the Patterns/Bodice Darts folder.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a, the dart point (Fig. 1).", sBodyText)
        ' Holding Control while dragging constrains the new line. Extending it past the side seam
        ' gives Intersect something to trim back to the seam in the next steps.
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left past the sideseam.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place point 1b, the second point of the line (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Draw side dart leg")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on line 1 (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Trim line to sideseam.")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("CLICK on line 2, the sideseam to trim line 1.", sBodyText)
        AppendNumberedListItemHTML("Choose Dart Transfer (DT) and SNAP to point 1a, SNAP to point 1b, SNAP to point 1c, and SNAP to point 1d (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Snaps for Dart Transfer.")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects as shown in Figure 4 and press the OK button.  Hold the Shift key down to select multiple objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Select objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' A 50% transfer splits the dart uptake evenly: half stays at the waist and half moves to
        ' the side seam, which is what makes this a two-dart bodice. For example, a dart with 2 in
        ' of uptake would leave 1 in at the waist and put 1 in at the side.
        AppendNumberedListItemHTML("Enter 50% for the percentage to transfer.", sBodyText)
        AppendNumberedListItemHTML("Choose COUNTER clockwise and press Apply.", sBodyText)
        AppendNumberedListItemHTML("To draw the bottom dart leg, choose Line (LI) and SNAP to point 1a, the dart point and then SNAP to point 1b (Fig. 5). ", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Draw bottom dart leg")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the finished pattern (Fig. 6).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designdarts\sidewaist6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. The finished pattern")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Armscye, Center, French, Neckline, Shoulder Darts", sBodyText)
        ' The stated range is 1 to 99%. At 0% the original single dart is left unchanged, and at
        ' 100% it moves entirely, so either end yields one dart rather than two. Within the range,
        ' 25% would place a quarter of the uptake at the new location and keep three quarters at
        ' the original one.
        InsertHelpRow("To create a bodice front with any two-dart combination, choose to rotate between 1 and 99% of the dart uptake to the new location.  See the illustrations in the previous section on single dart placement to guide you on placement of the point for the new dart opening and the objects to select for dart rotation.  The illustrations below show the finished two-dart combinations for the armscye, shoulder, neckline, center, and French darts.", sBodyText)
        sImageName = sImagePath & "designdarts\twodarts1.png"
        ' The two gallery images pass an empty caption, so they carry no figure number and no step
        ' cites them. The second one ends the sub without a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designdarts\twodarts2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    Friend Sub DesignWithStyleLines(ByRef sBodyText As String)
        InsertHelpNoteHTML("Review the classes - Anatomy of the Dart and Design with Darts - before working through this lesson.", sBodyText)
        InsertHelpRow("Style lines cross over or near the bust point and replace dart legs with styled seam lines thus preserving the fit of the bodice.  The most common style line designs are the shoulder princess and armscye princess.  Style lines can also be created in the neckline and at the center front/waistline.", sBodyText)

        sImageName = sImagePath & "designseams\stylelines.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Princess Seams")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Shoulder Princess Bodice Front", sBodyText)

        ' Two headings in a row: the first names the whole shoulder princess front, the second
        ' names its first stage. The later stage headings (Move the Patterns, Locate Points and so
        ' on) sit at the same level as this one.
        InsertHelpH3("Create Shoulder/Waist Bodice", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open And open the Side_Waist_Sloper from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) And save the file As Shoulder_Princess In the Patterns\Examples folder.", sBodyText)
        ' This step relies on the Design with Darts lesson instead of repeating the transfer. The
        ' shoulder/waist dart shown in Figure 1 is the starting state for every later stage here.
        AppendNumberedListItemHTML("Transfer the side dart To the mid shoulder line As illustrated In the Design With Darts lesson.(Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) To save the pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Shoulder/Waist Dart")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move the Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects On the left side Of the bodice As shown In Figure 2.", sBodyText)
        AppendNumberedListItemHTML("SNAP To the dart point On the selected objects.", sBodyText)
        ' Moving the left-side objects about 3 in (7.5 cm) opens a gap, so the two halves can be
        ' edited without their lines overlapping. The metric value follows 2.5 cm per inch.
        AppendNumberedListItemHTML("Hold the Control key down And drag the mouse To the left about 3 in (7.5 cm).", sBodyText)
        AppendNumberedListItemHTML("CLICK to move and set the objects in the new location.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Select Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Points", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select line 1, choose Locate Points (LP), and SNAP to point 1a (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the single point distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Select line 2, choose Locate Points (LP), and SNAP to point 1a (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the single point distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Select line 3, choose Locate Points (LP), and SNAP to point 2a (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the single point distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Select line 4, choose Locate Points (LP), and SNAP to point 2a (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the single point distance and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Locate Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move Points", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP), CLICK on line 1, SNAP to point 1a and then SNAP to point 1b (Fig. 4 -5). ", sBodyText)
        AppendNumberedListItemHTML("Press the Space Bar to repeat Move Point (MP).", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 2, SNAP to point 1a and then SNAP to point 2b (Fig. 4-5).", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP), CLICK on line 3, SNAP to point 2a and then SNAP to point 3b (Fig. 4-5).", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP), CLICK on line 4, SNAP to point 2a and then SNAP to point 4b (Fig. 4-5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Move Points")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Points Moved")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Bust Curve", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' A Line needs only two snaps, 1b and 2b. An Arc needs a third point: its two snaps fix
        ' the ends, 3b and 4b, and the dragged click sets the mid point that shapes the curve.
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1b and SNAP to point 2b (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 3b and SNAP to point 4b (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to shape the arc as desired and CLICK to place the mid point of the arc (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincess6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. The finished pattern")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Shoulder Princess Bodice Back", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The back section starts from a different file and numbers its figures from 1 again, with
        ' images named shoulderprincessback. Its captions are therefore independent of the front's
        ' Figure 1 to 6.
        AppendNumberedListItemHTML("Choose File/Open and open the Bodice_Back from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Shoulder_Princess_Back in the Patterns/Bodice Darts folder.", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 1.", sBodyText)
        AppendNumberedListItemHTML("SNAP to a point on a selected object and drag the mouse to the right.  CLICK to move the two sections apart.", sBodyText)
        ' Each back arc is built the same way as the front bust curve: two snaps for the ends
        ' (1a/1b, then 2a/2b) and a dragged click for the shaping point (1c, 2c).
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 1a and SNAP to point 1b (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to shape the arc as desired and CLICK to place point 1c.", sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 2a and SNAP to point 2b (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to shape the arc as desired and CLICK to place point 2c.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save to save the final pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincessback1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Select objects and move apart")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "designseams\shoulderprincessback2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Draw arcs")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Armscye, Center, and Neckline Princess Styles", sBodyText)
        ' The remaining front and back princess styles are described in text only, as variations
        ' of the shoulder procedure. One combined image with an empty caption closes the lesson,
        ' and as the last call it has no divider.
        InsertHelpRow("The armscye, neckline, and center front princess styles are created in the same manner as the shoulder princess style line.  For the armscye and neckline styles, one half of the waist dart is transferred to the mid armhole or the mid neckline. For the center front style line, one half of the waist dart is transferred to the center front at the waist and the other half is transferred to the mid shoulder.", sBodyText)
        InsertHelpRow("For the armscye princess bodice back, the back shoulder dart is transferred to the armhole as described in the section on back bodice darts.  The back shoulder dart is transferred to the neckline for the neckline princess.  The back waist dart can be transferred to the center back at waist, if desired.", sBodyText)

        sImageName = sImagePath & "designseams\princessstyles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Emits the facings lesson. Four one-item bullet lists, each followed by an image, introduce
    ''' separate, cut-on, all-in-one and contoured facings, and a worked section for each type then
    ''' follows in the same order. Each section's finished-pattern figure reuses the image shown for
    ''' that type in the introduction (facingseparate, facingcuton, facingallone, facingcontoured),
    ''' so replacing one of those files changes both places. Figure numbers run continuously from 1
    ''' to 25 across the four sections.
    ''' </summary>
    Friend Sub DraftFacings(ByRef sBodyText As String)

        InsertHelpRow("Facings are patterns created to finish the raw edges of a garment.  Facings are usually stitched right sides to right sides and folded over the raw edge to the inside of the garment.  Facings can be stitched wrong sides to right sides and turned to the outside of the garment to create a decorative element.", sBodyText)
        InsertHelpRow("There are four types of facings - separate,  cut-on, all-in-one, and contoured.", sBodyText)


        ' Each bullet list holds a single item so each type's image sits directly under its own
        ' definition. Merging the four into one list would push all four images after all four
        ' definitions.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Separate facings are fitted patterns copied directly from areas such as the neckline and armhole and created as separate pattern pieces.  Separate facings have the same shape and number of seams as the area they face.  ", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facingseparate.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Separate Facing")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A cut-on facing is cut one with the garment and folded back and stitched to the edge to be faced.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facingcuton.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cut-on Facing")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "All-in-one facings  incorporate more than one faced edge such as the neckline/armhole combination.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facingallone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "All-in-one Facing")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contoured facings are facings that incorporate darts to contour the facing edge to edges such as skirt and pant waistlines.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facingcontoured.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Contoured Facing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("The nature of the edge to be faced, the type of fabric, and the structure of the garment will dictate the type of facing used.", sBodyText)

        InsertHelpH3("Separate Facing", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open the Bodice_Front file from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FS) and save the file as Separate_Facing in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select the shoulder line, neckline, center front line, and waistline shown in Figure 1.", sBodyText)
        ' One copy is made and moved aside so the facing is drafted on the copy while the original
        ' bodice stays intact. The offset and intersect steps that follow act only on that copy.
        AppendNumberedListItemHTML("Choose Copy Objects (CO), enter 1 for the number of copies, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Select objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the copy of the selected objects (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern. ", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Copy selected objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The facing width is left to the reader here instead of a fixed number. The same offset
        ' distance is reused for both neckline arcs and the center front line, so the facing has
        ' an even width all round.
        AppendNumberedListItemHTML("Choose Offset (OF), enter the desired facing width as the offset distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("CLICK on arc 1, the upper neckline curve (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the left to offset and CLICK to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the Space bar to repeat Offset (OF).  The Offset docker will remain on the screen.", sBodyText)
        AppendNumberedListItemHTML("CLICK on arc 2, the lower neckline curve (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the left to offset and CLICK to place the offset arc.", sBodyText)
        AppendNumberedListItemHTML("Press the Space bar to repeat Offset (OF).", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 3, the center front line (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the left to offset and CLICK to place the offset line.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Offset objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Intersect both trims and extends. Here it brings the offset arcs and the center front
        ' offset together at their corners, which turns the separate offsets into one closed
        ' facing outline.
        AppendNumberedListItemHTML("Choose Intersect (IN) and trim and extend the offset objects to create the facing shown in Figure 4.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Intersect objects")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Figure 5 reuses the introduction's separate-facing image as the finished result of this
        ' section.
        sImageName = sImagePath & "facings\facingseparate.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Finished separate facing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Cut-on Facing", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The cut-on section opens the Separate_Facing file saved by the previous section, so the
        ' reader must finish that section first. Every later step here assumes that facing already
        ' exists.
        AppendNumberedListItemHTML("Choose File/Open (FO) and open the Separate_Facing file (created above) from the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FS) and save the file as Cut_On_Facing in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select the facing as shown in Figure 6.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Select objects")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Flip Vertical, with snaps at 1a and 1b, turns the facing over so it meets the garment
        ' along the center front. This leaves two coinciding center front lines, which is why the
        ' next list deletes one of them.
        AppendNumberedListItemHTML("Choose Flip Vertical (FV) (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Select the facing and SNAP to point 1a (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b (Fig. 7).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Flip facing")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete one center front line.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 8).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Figure 8 reuses the introduction's cut-on facing image as the finished result.
        sImageName = sImagePath & "facings\facingcuton.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Finished cut-on facing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("All-in-one Facing", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open the Bodice_Front file from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FS) and save the file as All_In_One_Facing in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 9.", sBodyText)
        AppendNumberedListItemHTML("Choose Copy Objects (CO), enter 1 for the number of copies, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a (Fig. 9).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. Select objects")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("CLICK to place the copy of the selected objects (Fig. 10).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern. ", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10. Copy objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF), enter the desired facing width as the offset distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Offset the lower front armhole shown in Figure 11.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11. Offset armhole")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the armhole offset arc and choose Locate Mid Point (LM).", sBodyText)
        ' The center front point is located at the same distance as the armhole offset. The arc
        ' drawn next from 1a to 1b therefore gives the facing the same depth at the center front
        ' as at the armhole.
        AppendNumberedListItemHTML("Select the center front line and choose Locate Points.  Snap to point 1a and locate point the same offset distance as the armhole arc.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing11a.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Points")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 1a and SNAP to point 1b (Fig. 12).", sBodyText)
        ' A 0.25 in (0.6 cm) Control-drag sets a shallow bulge for the arc's mid point. The same
        ' value recurs for shaped curves in the contoured facing, wrap skirt, culottes, petal
        ' sleeve and puff sleeve lessons.
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left, enter 0.25 in (0.6 cm)  and press Enter to place point 1c (Fig. 12).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 12. Draw arc")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two Move Point steps and the Intersect on the side seam join the new lower edge to
        ' the armhole and side seam. The result is the combined neckline and armhole piece of
        ' Figure 14.
        AppendNumberedListItemHTML("Choose Move Point (MP) and SNAP to 1a and SNAP to 1b. (Fig. 13).", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP) and SNAP to 2a and SNAP to 2b. (Fig. 13).", sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and intersect the sideseam at facing. (Fig. 13).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 13. Move Points")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 14).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facingallone.png"
        ' Figure 14 reuses the introduction's all-in-one image as the finished result.
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 14. Finished all-in-one facing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Contoured Facing", sBodyText)
        ' Only the skirt front is worked. The note tells the reader to repeat the steps for the
        ' back rather than duplicating them in this lesson.
        InsertHelpNoteHTML(" The skirt front facing will be shown.  Repeat these steps to create the skirt back facing", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open the Two_Dart_Skirt file from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FS) and save the file as Contoured_Facing in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 15.", sBodyText)
        AppendNumberedListItemHTML("Choose Copy Objects (CO), enter 1 for the number of copies, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a (Fig. 15).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 15. Select objects")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the copy of the selected objects (Fig. 16).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern. ", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing16.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 16. Copy objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 17 and choose Align (AL).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing17.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 17. Select objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Align is run once per dart, each time with the same snap sequence: dart point, one leg
        ' end, dart point again, other leg end. The second run, for Figure 20, uses identical
        ' wording and labels because each dart's own figure defines its 1a, 1b and 1c.
        AppendNumberedListItemHTML("SNAP to point 1a, the dart point, SNAP to point 1b, the left dart end point, SNAP again to point 1a, and SNAP to point 1c, the right dart end point (Fig. 18).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing18.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 18. Align object")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 19 and choose Align (AL).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing19.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 19.  Select objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, the dart point, SNAP to point 1b, left dart end point, SNAP again to point 1a, and SNAP to point 1c, right dart end point (Fig. 20).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing20.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 20. Align objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' With both darts aligned, the old waistline pieces and both sets of dart legs are no
        ' longer needed. They are deleted before the new waistline curve is drawn across the
        ' closed darts.
        AppendNumberedListItemHTML("Select and delete the waistline and both sets of dart legs shown in Figure 21.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing21.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 21. Select and delete objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 1a and SNAP to point 1b (Fig.22).", sBodyText)
        ' The curve depth here is given as 0.25 with no unit, matching the value the all-in-one
        ' facing uses for its arc.
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left, type 0.25 and press Enter to place point 1c (Fig. 22).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing22.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 22. Draw waistline curve")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF), enter the desired facing width as the offset distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 1, the right side of the waistline and drag the mouse down.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the offset line (Fig. 23).", sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF), enter the desired facing width as the offset distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("CLICK on arc 2, the left side of the waistline and drag the mouse down.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the offset line (Fig. 23).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing23.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 23. Offset waistline")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Intersect is applied in both directions here. Offsets are extended to the center front
        ' and side seam, and those seams are trimmed back to the offsets, which closes the facing
        ' outline.
        AppendNumberedListItemHTML("Choose Intersect (IN) and trim and extend the offset objects to the center front and sideseam and trim and extend the sideseam and center front to the offset objects (Fig. 24).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "facings\facing24.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 24. Intersect objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 25).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Figure 25 reuses the contoured facing image from the introduction and, as the last call,
        ' has no divider after it.
        sImageName = sImagePath & "facings\facingcontoured.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 25. Finished contoured facing")

    End Sub

    ''' <summary>
    ''' Emits the dart-trueing lesson: three fold-direction rules, one numbered list that trues two
    ''' darts with the True Dart tool, then the working and finished figures. Both figures come
    ''' after the whole list because every pick in it refers to Figure 2, and only the final save
    ''' refers to Figure 3.
    ''' </summary>
    Friend Sub TrueDarts(ByRef sBodyText As String)

        InsertHelpRow("The wide end of the dart must be shaped such that when the dart is folded and stitched, the stitching lines for the dart end match those of the seam line it folds into.  This shaping of the dart end is called trueing the dart.  The following guidelines can be used to determine which way to fold and stitch the dart.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Horizontal darts, pleats, and tucks (side bust, center, french, armscye,  neckline, elbow) fold down toward the bottom of the pattern (Fig. 1).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Vertical darts, pleats, and tucks (shoulder, waist) fold toward the center line of the pattern (center front or center back).  Folding vertical darts toward the centers places the bulk of the dart in the flat areas of the body and is usually more flattering (Fig. 1).", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Decorative darts, pleats, and tucks are folded according to the dictates of the design or style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "truedarts\truedart1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Direction for folding darts")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("True the Dart", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File\Open (FO) and open the Bodice_Front file from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File\Save As (FS) and save the file as True_Dart in the Patterns\Examples folder.", sBodyText)
        ' Each True Dart run takes four picks in order: the seam line the dart folds into, the leg
        ' end touching that line, the dart point, then the other leg end. Both runs snap to the
        ' same dart point 1b, while their leg ends differ: 1a and 1c for the waist dart, 2a and 2c
        ' for the side dart.
        AppendNumberedListItemHTML("To true the waistline dart, choose True Dart (TD).", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 1, the waistline closest to the center front (Fig. 2).  This is the line the dart end will fold into when stitched.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, the dart leg end point connected to line 1.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b, the dart point.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1c, the other dart leg end point.", sBodyText)
        AppendNumberedListItemHTML("To true the side bust dart, choose True Dart (TD).", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 2, the sideseam below the bottom side dart leg (Fig. 2).  This is the line the dart end will fold into when stitched.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2a, the dart leg end point connected to line 2.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b, the dart point.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2c, the other dart leg end point.", sBodyText)
        AppendNumberedListItemHTML("Choose File\Save (FS) to save the final pattern  (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "truedarts\truedart2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2.  Trueing the darts")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "truedarts\truedart3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. The finished pattern")

    End Sub

    ''' <summary>
    ''' Emits the circle-drafting lesson in five sections: full circle without seams, full circle
    ''' with seams (drafted as a half), three quarter, half and quarter circles. Each section gets a
    ''' radius from the Circle Calculator for the chosen fraction and draws the inner seam curve. It
    ''' then adds the finished length outward to place the hemline curve and deletes the
    ''' construction lines. Figures are numbered 1 to 26 across the whole lesson. The half circle
    ''' section has no figures of its own and sends the reader back to the full circle with seams
    ''' steps.
    ''' </summary>
    Friend Sub DraftCircles(ByRef sBodyText As String)
        InsertHelpH3("Introduction", sBodyText)
        InsertHelpRow("Circles and parts of circles can be used to create a wide variety of skirts, peplums, collars, cuffs, capes, and cascades. The patterns can be based on a full circle or a part of a circle (called a circular or three point arc) depending upon the desired effect.  Most styles will have an inner circle which is sewn to a joining seam or waistband and an outer circle that that becomes the hemline.", sBodyText)

        sImageName = sImagePath & "circles\circlestyles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Circle Styles")
        InsertHelpImageDivider(sBodyText)

        ' Worked geometry behind the calculator step. For a full circle the joining seam is the
        ' whole circumference, so radius = seam / (2π); a 28 in seam gives 28 / 6.283 ≈ 4.46 in.
        ' For a half circle the seam is half the circumference, so radius = seam / π ≈ 8.91 in for
        ' the same 28 in. For a quarter circle, radius = 2 × seam / π ≈ 17.83 in.
        InsertHelpRow("To create patterns based on circles, the radius of the circle must be calculated.  The radius of a circle is the distance from the center point of the circle to the edge of the circle and is based on the length of the seam to which the inner circle will be stitched.  The Circle Calculator will be used to determine the radius necessary to draft the circles to correct measurements.", sBodyText)

        sImageName = sImagePath & "circles\calculator.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Circle Calculator")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("The following instructions can be applied to any design such as skirts, peplums, collars, cuffs, capes, and cascades.  Only two measurements are needed - the length of the joining seam such as the waist circumference, sleeve hem, neckline circumference, or bodice or skirt hemline circumference and the length of the finished pattern (skirt length, collar width, cuff width, peplum width, etc.).  The following patterns will be drafted without seam allowances.  Use the Offset (OF) and Intersect (IN) tools to add seam allowances after completing the drafts.", sBodyText)

        InsertHelpH3("Full Circle without Seams", sBodyText)
        InsertHelpRow("The full circle will have a ""circle within a circle"" for the joining seam and hemline and will not have center or side seams.", sBodyText)

        ' Worked: for a 28 in waist, the note's 1/2 in reduction gives 27.5 in. The full-circle
        ' radius then becomes 27.5 / (2π) ≈ 4.38 in instead of about 4.46 in.
        InsertHelpNoteHTML("For circle skirts sewn to a waistband, 1/2 inch (1.25 cm) is typically subtracted from the waist circumference to account for fabric stretch.  If you are drafting patterns for collars, cuffs, capes, cascades, or peplums, use the exact measurement of the joining seam.", sBodyText)
        InsertHelpNoteHTML("The full circle pattern does not have an opening for a zipper.  The full circle pattern with no seams is appropriate for collars, cuffs, flounces, and peplums where the garment can be donned without a zipper.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Calculator (CA) from the Utilities menu.", sBodyText)
        AppendNumberedListItemHTML("Enter the length of the joining seam.", sBodyText)
        AppendNumberedListItemHTML("Choose Full Circle and press the Circle -> Radius button to calculate the radius.", sBodyText)
        AppendNumberedListItemHTML("Choose Circle (CI) and CLICK to place point 1a, the center of the circle.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down, drag the mouse down.", sBodyText)
        ' Control constrains the drag direction, and the typed radius sets the exact distance.
        ' Releasing Control before typing is part of the stated sequence for every typed distance
        ' in this lesson.
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1b (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1 Draw inner circle (joining seam)")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("The circle will be drawn to the length of the joining seam or waist circumference.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1b to place the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse down.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length of the pattern, and press the Enter key to place point 2b (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Draw line for outer circle (length)")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The outer circle shares the inner circle's center, and its edge is the far end of the
        ' length line. Outer radius = inner radius + finished length; for example 4.46 + 20 =
        ' 24.46 in for a 20 in skirt on a 28 in seam.
        AppendNumberedListItemHTML("To draw the outer circle, choose Circle (CI) and SNAP to point 1c to place the center of the circle.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2c to place the radius of the circle (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Draw outer circle")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the line placed.", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (Ctrl S) to save the final pattern as Circles in the Patterns\Examples folder (Fig. 4).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Finished full circle pattern")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Full Circle with Seams", sBodyText)
        ' The full circle with seams is drafted as one half. Cutting two of them gives the whole
        ' circle and its two seams, placed at the centers or at the sides.
        InsertHelpRow("The following instructions will draft one half of a full circle skirt.  This pattern will have two seams.  The seams can be placed at center front/center back or at the sides of the body.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Calculator from the Utilities menu.", sBodyText)
        AppendNumberedListItemHTML("Enter the length of the joining seam.", sBodyText)
        AppendNumberedListItemHTML("Choose 1/2 Circle and press the Circle -> Radius button to calculate the radius.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and CLICK to place the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down, drag the mouse down.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Select the line just drawn and choose Locate Mid (LM) to place a point in the center of the line (Fig. 5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Draw horizontal line and place mid point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to the point 1a just placed.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse down.", sBodyText)
        ' The horizontal line has length R and its midpoint is the arc's center, so dropping R/2
        ' from the midpoint puts a third point on the same circle as the two ends. The arc through
        ' them is a semicircle of length π × R/2. For it to equal half the seam, as the next step
        ' states, R must be seam / π; a 28 in seam gives R ≈ 8.91 and an arc of π × 4.46 ≈ 14 in.
        AppendNumberedListItemHTML("Release the Control key, type 1/2 of the calculated radius on the keyboard, and press the Enter key to place point 1b the second point of the line (Fig. 6).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Draw vertical line")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR).  SNAP to point 1, SNAP to point 2, and SNAP to point 3.  The arc will be drawn to one half of the joining seam measurement (Fig. 7).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Draw inner arc for joining seam")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the LEFT.", sBodyText)
        ' The three length lines run outward from the inner arc's three points (left, right and
        ' down). Their far ends, 1a, 2a and 3a, lie on a circle one finished length larger, which
        ' the next arc step snaps to.
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 1a the second point on the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the RIGHT.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 2a, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 3.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse DOWN.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 3a, the second point of the line (Fig. 8).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Draw lines for length of pattern")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point1, SNAP to point 2, and SNAP to point 3 (Fig. 9).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. Draw outer arc for length of pattern")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The construction lines and the midpoint were only guides for the three-point arcs.
        ' Deleting them leaves just the two arcs that form the seam and hem edges.
        AppendNumberedListItemHTML("Select and delete the lines and the mid point as shown (Fig. 10).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10. Deleted selected lines and mid point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Save the finished pattern (Fig. 11).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11.  The finished full circle with seams")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Three Quarter Circle", sBodyText)
        ' The three quarter pattern has a single seam, which is why the text places it only at
        ' center front or center back.
        InsertHelpRow("The following instructions will draft three quarters of a full circle pattern.  This pattern drafts with one seam  The seam can be placed at center front or center back on the body.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Calculator from the Utilities menu.", sBodyText)
        AppendNumberedListItemHTML("Enter the length of the joining seam.", sBodyText)
        AppendNumberedListItemHTML("Choose 3/4 Circle and press the Circle -> Radius button to calculate the radius.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and CLICK to place point 1a, the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        ' The horizontal line is twice the calculated radius, so its midpoint is the circle's
        ' center and both ends lie on the circle. The up and down lines of one radius add two more
        ' circle points for the three-point arc. Worked: for a 3/4 circle the seam is 1.5πR, so a
        ' 28 in seam gives R ≈ 28 / 4.712 ≈ 5.94 in and a 11.88 in line.
        AppendNumberedListItemHTML("Release the  Control key, type the radius * 2 on the keyboard, and press the Enter key to place point 1b, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Select the line just drawn and choose Locate Mid (LM) to place a point in the center of the line (Fig. 12).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 12. Draw horizontal line and place mid point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1, the mid point just placed to place the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse DOWN.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1c, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1 to place the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse UP.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1d, the second point of the line (Fig. 13).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 13. Draw vertical lines")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR).  SNAP to point 1, SNAP to point 2, and SNAP to point 3.  The arc will be drawn to the length of the joining seam measurement (Fig. 14).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 14. Draw inner arc for joining seam")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the LEFT.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 1a.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2.", sBodyText)
        ' For the three quarter pattern the length lines go left, up and right, unlike the left,
        ' right and down of the half pattern. Their ends follow whichever circle points the inner
        ' arc was drawn through.
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse UP.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 2a.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 3.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the RIGHT.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 3a (Fig. 15).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 15. ")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point1, SNAP to point 2, and SNAP to point 3 (Fig. 16).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles16.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 16. Draw outer arc for length of pattern")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the lines and the mid point as shown (Fig. 17).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles17.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 17. Delete selected objects and mid point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Save the finished three quarter circle pattern (Fig. 18).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles18.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 18. Finished three quarter circle pattern")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("One Half Circle", sBodyText)
        InsertHelpRow("The following instructions will draft one half of a full circle pattern.  The seams can be placed at center front/center back or at the sides of the body.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Calculator from the Utilities menu.", sBodyText)
        AppendNumberedListItemHTML("Enter the length of the joining seam.", sBodyText)
        AppendNumberedListItemHTML("Choose 1/2 Circle and press the Circle -> Radius button to calculate the radius.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and CLICK to place the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        ' The line is twice the calculated radius, as in the three quarter section, so its
        ' midpoint is the circle's center. The remaining steps are not repeated; the reader is
        ' sent back to the full circle with seams section.
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius * 2 on the keyboard, and press the Enter key to place the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Follow the instructions for the Full Circle with Seams starting with step 6 to complete the Half Circle pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The quarter circle uses point 1b as the center. The horizontal radius ends at 1a, and
        ' vertical radii of the same length are drawn up to 1c and down to 1d.
        InsertHelpH3("One Quarter Circle", sBodyText)
        InsertHelpRow("The following instructions will draft one quarter of a full circle pattern.  The seams can be placed at center front/center back or at the sides of the body.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Calculator from the Utilities menu.", sBodyText)
        AppendNumberedListItemHTML("Enter the length of the joining seam.", sBodyText)
        AppendNumberedListItemHTML("Choose 1/4 Circle and press the Circle -> Radius button to calculate the radius.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and CLICK to place point 1a, the first point of the line.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1b, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to the point 1b.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse UP.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1c, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to the point 1b.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse DOWN (Fig. 19).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles19.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 19.  Draw horizontal and vertical lines")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the calculated radius on the keyboard, and press the Enter key to place point 1d, the second point of the line.", sBodyText)
        AppendNumberedListItemHTML("Select the top vertical line and choose Rotate by Angle (RA).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b.", sBodyText)
        ' Rotating the upper radius 135° about the center 1b moves its end from the top, at 90°,
        ' to 225° if turned counterclockwise. That is halfway between the left radius at 180° and
        ' the lower radius at 270°, so it gives the middle point for a quarter arc between them.
        AppendNumberedListItemHTML("Select to rotate 135 degrees and press Apply (Fig. 20).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles20.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 20. Rotate by Angle")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR).  SNAP to point 1, SNAP to point 2, and SNAP to point 3.  The arc will be drawn to the length of the joining seam measurement (Fig. 21).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles21.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 21. Draw inner arc for joining seam")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the LEFT.", sBodyText)
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 1b.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2a.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the DOWN.", sBodyText)
        ' The two length lines extend the quarter arc's end radii outward. The next list adds the
        ' middle radius, so the outer arc again has three points one finished length out.
        AppendNumberedListItemHTML("Release the Control key, type the desired finished length for the pattern on the keyboard, and press the Enter key to place point 2b (Fig. 22).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles22.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 22. Draw lines for length")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the line shown and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a.", sBodyText)
        AppendNumberedListItemHTML("Enter the finished length as a NEGATIVE number and press apply (Fig. 23).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles23.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 23. Draw center line for length")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point1, SNAP to point 2, and SNAP to point 3 (Fig. 24).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles24.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 24. Draw the outer arc for length of pattern")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the lines and the point as shown (Fig. 25).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles25.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 25. Delete selected lines and point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Save the finished quarter circle pattern (Fig. 26).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "circles\circles26.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 26. Finished quarter circle pattern")

    End Sub

    ''' <summary>
    ''' Emits the French dart lesson. It deletes the unused back and sleeve, locates the new opening
    ''' on the side seam, runs Dart Transfer with the usual four snaps, rotates 100% clockwise, then
    ''' redraws the legs. A closing note says French dart ends are left untrued, and the final image
    ''' shows the seamed version. The captions carry no figure numbers and the steps cite none, so
    ''' each image is tied to its list only by position.
    ''' </summary>
    Friend Sub DraftFrenchDart(ByRef sBodyText As String)

        InsertHelpRow("Drafting a French dart by rotating the side bust dart to the hipline below the waist is quite easy in the Cameo Pattern Design module.", sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart.png"
        ' The intro image passes an empty caption, so it appears without a title.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Dress_Sloper in the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as French_Dart in the Patterns\Examples Folder.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the back and sleeve patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select and delete back and sleeve")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Locate a point on the sideseam where you wish to move the dart.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate point for dart opening")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Dart Transfer (DT) from the Design menu.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1, the point placed on the sideseam.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2, the dart point.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 3, the end point of one dart leg.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 4, the end point of the other dart leg.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects as shown.", sBodyText)
        AppendNumberedListItemHTML("Enter 100% for the amount to transfer.", sBodyText)
        ' Rotation direction is stated separately in each lesson. It is clockwise here and for the
        ' culottes front, and counterclockwise for the shoulder dart, the two-dart bodice and the
        ' culottes back.
        AppendNumberedListItemHTML("Choose CLOCKwise and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select and rotate")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the original dart legs.", sBodyText)
        AppendNumberedListItemHTML("Draw a line or arcs for the dart legs.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "frenchdart\frenchdart5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "The finished pattern")
        InsertHelpImageDivider(sBodyText)

        ' Because the dart end is not trued, the seamed image that follows shows the allowance
        ' added around the untrued dart. It is the last call and has no divider.
        InsertHelpNoteHTML("This type of dart does not usually have the dart ends trued.  Instead, seam allowances are added as shown below and the excess fabric is trimmed away after the dart is sewn. ", sBodyText)
        sImageName = sImagePath & "frenchdart\frenchdart6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "French Dart with seams")

    End Sub

    ''' <summary>
    ''' Emits the straight gored skirt lesson. An introduction explains how the chosen gore count
    ''' decides the sloper and whether the centers are cut on the fold. The one-dart skirt is then
    ''' slashed from each dart point to the hem, the side panels are spread apart, and a gore line
    ''' is drawn on each. Unlike the other lessons, this one joins its image paths with forward
    ''' slashes after the subfolder name.
    ''' </summary>
    Friend Sub DraftGoredSkirt(ByRef sBodyText As String)

        InsertHelpRow("The straight gored skirt has separate panels called gores that incorporate the waistline darts.  The number of gores can vary from four to twelve.  The number of gores desired will determine which sloper to start with and whether to cut the center front and center back lines on the fold or with seam allowances.  See the chart below.  ", sBodyText)

        sImageName = sImagePath & "goredskirt/goredskirts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Gored Skirts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("For skirts not sewn to bodices, the placement of the gore style lines is a matter of personal preference.  The gores can be placed in the center of the waistline or can be positioned closer to the center front or center back if that style line is more pleasing on the body.  ", sBodyText)
        InsertHelpRow("For skirts sewn to bodices, the gores must be placed to match the position of the bodice waistline darts when the garment is sewn together.  Unless otherwise marked, the skirt front is on the right and the skirt back is on the left. ", sBodyText)
        ' Worked count for the note. The one-dart sloper's single slash splits each of front and
        ' back into two panels. With center front and back on the fold, each side is one doubled
        ' center panel plus two side panels, 3 gores, so 6 in all. Cut with center seams, each
        ' side is 4 panels, so 8. A two-dart sloper gives three panels per half: 5 per side (10)
        ' on the fold, or 6 per side (12) with seams.
        InsertHelpNoteHTML("To create a six-gored skirt, cut the center front and center back lines on the fold.  To create an 8-gore skirt, cut the center front and center back with seam allowances.  To create a 10-gore or 12-gore skirt, start with the 2 dart skirt sloper.", sBodyText)

        sImageName = sImagePath & "goredskirt/goredskirtseams.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Gored Skirt Seams")
        InsertHelpImageDivider(sBodyText)


        InsertHelpNoteHTML(" The one dart skirt is shown here.  A two dart skirt can be used to create princess panels.", sBodyText)

        InsertHelpH3("Draw Slash Lines", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open One_Dart_Skirt_Sloper in the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Straight_Gored_Skirt in the Patterns\Examples Folder.", sBodyText)
        ' Holding Control keeps the slash line aligned as it is dragged past the hem. The next
        ' Intersect step trims it back to the hemline, so it starts exactly at the dart point and
        ' ends exactly on the hem.
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a, the dart point on the skirt front.  Hold the Control key down and drag the mouse down past the skirt front hemline.  ", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the second point of the line (Fig. 1).  Repeat for the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Draw slash lines")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on line 1, the vertical line just drawn on the skirt front and then CLICK on line 2, the hemline to trim the vertical line to meet the hemline.  Repeat for the skirt back  CLICKING on line 3 and then on line 4 (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Intersect slash lines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Separate the Gores", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Spread (SS) from the Design menu.", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 1 as the slash line (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Select slash lines")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects on the skirt front as shown in Figure 4 and press OK.", sBodyText)
        ' Slash/Spread moves the selected side-front objects 3 in (7.5 cm) away along the slash
        ' line. This separates the gore from the center panel, as Figure 5 shows.
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the distance.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Select objects")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' RIGHT for the front and LEFT for the back move each side panel away from its center.
        ' This is consistent with the earlier statement that the front sits on the right and the
        ' back on the left.
        AppendNumberedListItemHTML("Choose the RIGHT arrow button and press Apply (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Spread (SS) from the Design menu.", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 2 as the slash line (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Select the objects on the skirt back as shown in Figure 4 and press OK.", sBodyText)
        AppendNumberedListItemHTML("Enter 3 (7.5 cm) for the distance.", sBodyText)
        AppendNumberedListItemHTML("Choose the LEFT arrow button and press Apply (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Move selected objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Gore Lnes", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Each new line joins a side panel's dart point to its hemline end (1a to 1b, 2a to 2b).
        ' This gives the separated side panel the edge that becomes its gore seam.
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a, the dart point on the skirt side front (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("SNAP to the point 1b, the right side of the skirt side front hemline.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2a, the dart point on the skirt side back (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("SNAP to the point 2b, the right side of the skirt side back hemline.", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the final patterns (Fig. 7).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Draw gore lines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "goredskirt/sgored7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. The finished patterns")

    End Sub

    ''' <summary>
    ''' Emits the wrap skirt lesson from an A-line skirt. It covers three styles: a squared center
    ''' front with a cut-on facing, a shaped center front that needs a separate facing, and an
    ''' option that aligns the back to the front to remove the side seam. Each style is marked by a
    ''' note saying the patterns can be cut as drafted at that point. The shaped and no-side-seam
    ''' sections continue from the file built in the squared section.
    ''' </summary>
    Friend Sub DraftWrapSkirt(ByRef sBodyText As String)

        InsertHelpRow("The wrap skirt has an extended center front panel that ""wraps"" over the front of the body and is open from the waistline to the hem.  It can be buttoned or wrapped and tied.  The straight, a-line or flared skirt can be used as a foundation for the wrap skirt.  The hemline and center front panel can be straight and squared or curved.  The skirt back can be sewn as is or aligned with the sideseam of the skirt front to create a skirt without sideseams.  The waistline can be drafted with darts or the darts can be eliminated and the waistline can be gathered.  The waistline can be sewn to either a waistband or facings.  The center front section is created with a cut-on facing if it is straight and squared at the hemline.  A sewn-on shaped facing is needed when the center front panel is curved.  Unless otherwise marked, the skirt front is on the right and the skirt back is on the left.", sBodyText)

        sImageName = sImagePath & "wrapskirt\wrapskirts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Wrap Skirts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Squared Center Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File\Open (FO) and open ALine_Skirt from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File\Save As (FA) and save the file as Wrap_Skirt in the Patterns\Examples Folder.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpH3("Draw the Center Front Extension", sBodyText)
        ' Worked total: 4 in (10 cm) of wrap plus 4 in (10 cm) of cut-on facing gives the 8 in (20
        ' cm) offset used in the next step.
        InsertHelpRow("The squared center front is extended 4 inches (10 cm) past the center front line to create the ""wrap"" and then an additional 4 inches (10 cm) for the cut-on facing for a total of 8 inches (20 cm).", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF) And enter 8 (20 cm) For the offset distance (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("CLICK On line 1, the center front line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse To the right And CLICK To offset the line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Draw center front extension")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Facing Foldline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (Of) And enter 4 (10 cm) For the offset distance (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("CLICK On line 1, the center front line.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse To the right And CLICK To offset the line.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpH3("Finish the Facing", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two lines close the extension at top and bottom (1a–1b and 2a–2b), turning the
        ' offsets into a closed panel with the foldline inside it.
        AppendNumberedListItemHTML("Choose Line (LI) And SNAP To point 1a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("SNAP To point 1b (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Press the Space Bar To repeat the Line (LI) And SNAP To point 2a.", sBodyText)
        AppendNumberedListItemHTML("SNAP To point 2b (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Choose File\Save (FS) To save the patterns (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. The finished extension")
        InsertHelpImageDivider(sBodyText)

        InsertHelpNoteHTML(" At this point, the patterns can be finished, the wrap skirt can be cut And sewn As drafted.", sBodyText)

        InsertHelpH3("Shaped Center Front", sBodyText)

        InsertHelpRow("The shaped center front is extended 4 inches (10 cm) past the center front line to create the ""wrap"".  Seam allowances are added and a separate sewn-on facing is drafted.", sBodyText)

        InsertHelpH3("Draw the Center Front Extension", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The shaped front extends only 4 in (10 cm), with no cut-on facing half. The text says a
        ' separate facing is drafted for it instead.
        AppendNumberedListItemHTML("Choose Offset (OF) and enter 4 (10 cm) for the offset distance.", sBodyText)
        AppendNumberedListItemHTML("CLICK on line 1, the center front line (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the right and CLICK to offset the line.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Press the Space Bar to repeat the Line (LI) and SNAP to point 2a.", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2b (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Draw center front extension")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Shape the Center Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The located point and the lower outer corner become the arc's two end snaps (1a and 1b).
        ' The 0.25 Control-drag to the right sets how far the curve bulges. The bottom line is
        ' then deleted and its remaining end moved so it meets the new curve.
        AppendNumberedListItemHTML("Select the vertical extension line as shown in Figure 4 and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, enter 4 (10 cm) for the distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose Arc (Arc) and SNAP to point 1a to place the first point (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1b to place the second point.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse RIGHT.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.3 cm) on the keyboard and press the Enter key to place point 1c (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Select and delete the bottom line of the center front extension (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP) and SNAP to point 1a (Fig. 6) and SNAP to point 1b to shorten the line.", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the patterns (Fig. 7).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Locate points on center front extension")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Draw the center front arc")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Finish the center front shaping")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Finished shaped center front")
        InsertHelpImageDivider(sBodyText)

        InsertHelpNoteHTML("At this point, the patterns can be finished, the wrap skirt can be cut and sewn as drafted.", sBodyText)

        InsertHelpH3("No Sideseam Style", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To create a wrap skirt with no sideseam, select the skirt back as shown in Figure 8.", sBodyText)
        ' Align with two snap pairs, 1a to 1b and 2a to 2b, moves the back so its side seam lies
        ' on the front's. The two side seam lines below the hip curve then coincide and are
        ' deleted, which merges front and back into one piece.
        AppendNumberedListItemHTML("Choose Align (AL) and SNAP to point 1a, SNAP to point 1b, SNAP to point 2a, SNAP to point 2b.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the two sideseam lines below the hip curve (Fig. 9).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "wrapskirt\wrap8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Select and align the skirt back")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Finish the Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete any standard points placed.", sBodyText)
        AppendNumberedListItemHTML("Choose File Save (FS) to save the final patterns (Fig. 9).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The finished-pattern image is the last call, so no divider follows it.
        sImageName = sImagePath & "wrapskirt\wrap9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. The finished patterns")

    End Sub

    Friend Sub PantLegStyles(ByRef sBodyText As String)

    End Sub

    ''' <summary>
    ''' Emits the culottes lesson from a two-dart skirt. It first lists worked measurements, then
    ''' locates the crotch depth and draws the front and back crotch extensions, closing them with
    ''' inseams and crotch curves. Waist darts are rotated into the hem for walking ease, and the
    ''' lesson ends by drawing new hemlines and waistlines. The front is worked on the right and the
    ''' back on the left, and each operation is done once per side.
    ''' </summary>
    Friend Sub DraftCulottes(ByRef sBodyText As String)

        InsertHelpRow("The culotte is a wide leg pant style also known as a divided skirt.  The culotte can be developed from the two-dart skirt sloper or from the A-line skirt.  The extensions that form the front and back crotch are calculated from the hip circumference measurement.  The width of the legs at the hemline is created by rotating the skirt waistline darts into the hemline.  One or both darts can be rotated into the hemline, if desired.", sBodyText)
        sImageName = sImagePath & "culottes\culottes.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Culottes")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("Measurements needed:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Worked measurements for a 40 in hip. Front and back hip are each 40 / 4 = 10 in (100 / 4
        ' = 25 cm). Front extension = 10 / 2 − 0.5 = 4.5 in (25 / 2 − 1.25 = 11.25 cm); back
        ' extension = 10 / 2 + 0.5 = 5.5 in (13.75 cm). The 11 in crotch depth already includes
        ' the 0.5 in (1.25 cm) ease.
        AppendBulletItemHTMLArrow(GetArrowColor, "Hip Circumference:  40 (100 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Front Hip:  40 / 4 = 10 (25 cm) ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back Hip:  40 / 4 = 10 (25 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Crotch depth:  11 (27.5 cm) - crotch depth measurement plus 0.5 in (1.25 cm) ease", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Front crotch extension:  4.5 (11.25 cm) - 1/2 of front hip less 0.5 in (1.25 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back crotch extension:  5.5 (13.75 cm)  (1/2 of back hip, plus 0.5 in (1.25 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpH3("Locate Points for Crotch Extensions", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Two_Dart_Skirt from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Culottes in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select the center front line and choose Locate Points (LP) (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Locate points for crotch extensions")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, the center front/waistline intersection. ", sBodyText)
        ' Entering 11 (27.5 cm), the crotch depth with ease, places 1b that distance down the
        ' center front from the waist corner. The recorded Measure Distance result from 1b to 1c
        ' is reused for the back.
        AppendNumberedListItemHTML("Enter 11 (27.5 cm) for the crotch depth and press Apply to place point 1b. ", sBodyText)
        AppendNumberedListItemHTML("Choose Measure Distance (MD) and SNAP to point 1b and SNAP to point 1c.  Record the distance.", sBodyText)
        AppendNumberedListItemHTML("Select the center back line and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2a, the center back/hemline intersection.", sBodyText)
        ' The step 6 cited here is the Measure Distance item, counting from the start of the
        ' lesson: three items in the first list, then SNAP, Enter 11 and Measure in this one.
        ' 12.88 (32 cm) is the sample recorded value; the reader's own measurement replaces it.
        AppendNumberedListItemHTML("Enter 12.88 (32 cm) (obtained in step 6) and press Enter to place point 2b.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpH3("Draw Crotch Extensions", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        ' The extensions are drawn outward on opposite sides: the front toward the right by 4.5 in
        ' (11.25 cm), the back toward the left by 5.5 in (13.75 cm). Each value matches its entry
        ' in the measurement list above.
        AppendNumberedListItemHTML("Enter 4.5 (11.25 cm) for the front crotch extension and press Enter to place point 1b and draw the front crotch extension (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left.", sBodyText)
        AppendNumberedListItemHTML("Enter 5.5 (13.75 cm) for the back crotch extension and press Enter to place point 2b and draw the back crotch extension (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Draw top crotch extensions")
        InsertHelpImageDivider(sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the two lines just drawn and choose Copy Objects (CO).", sBodyText)
        AppendNumberedListItemHTML("Enter 1 for the number of copies and press Apply.", sBodyText)
        ' Copying the two top extension lines and moving them by the snap pair 1a to 1b places
        ' bottom extensions of exactly the same lengths. The inseams drawn next join their ends.
        AppendNumberedListItemHTML("SNAP to point 1a and then SNAP to point 1b, to place the bottom crotch extensions (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Draw bottom crotch extensions")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To draw the inseams, choose Line (LI), SNAP to point 1d and SNAP to point 1e (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Press the Space Bar to repeat Line (LI) and SNAP to point 2d then SNAP to point 2e (Fig. 4).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4.  Finish the inseams")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR), SNAP 1a, and SNAP 1b (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left.", sBodyText)
        ' Each crotch curve is a three-point arc whose middle point is pulled .25 (.6 cm)
        ' sideways. The front bulges left and the back bulges right, toward each pattern's inside.
        AppendNumberedListItemHTML("Type .25 (.6 cm) on the keyboard and press the Enter key to place point 1c (Fig. 5)", sBodyText)
        AppendNumberedListItemHTML("Press Space Bar to repeat Arc (AR) and SNAP to 2a and SNAP to 2b (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("Type .25 (.6 cm) on the keyboard and press the Enter key to place point 2c (Fig. 5)", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Draw crotch curves")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("Add Walking Ease", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI), then SNAP to point 1a, the dart point closest to the skirt front side seam.  ", sBodyText)
        AppendNumberedListItemHTML("Hold the Control Key down and drag the mouse down past the hemline and CLICK to place point 1b (Fig. 6).  ", sBodyText)
        AppendNumberedListItemHTML("Repeat for the skirt back SNAPPING to point 2a (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on the vertical line just drawn on the skirt front.", sBodyText)
        AppendNumberedListItemHTML("CLICK on the hemline to trim the vertical line to meet the hemline.  ", sBodyText)
        AppendNumberedListItemHTML("Repeat Intersect (IN) for the skirt back.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Draw slash lines")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The front rotates clockwise and the back counterclockwise because the two patterns face
        ' each other, so opening each waist dart into the hem turns the pieces in opposite
        ' directions. Both runs use the same four-snap Dart Transfer order.
        AppendNumberedListItemHTML("Choose Dart Transfer (DT).  Follow the Command line and SNAP to point 1a, SNAP to point 1b, SNAP to point 1c, SNAP to point 1d (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 7 and press OK.", sBodyText)
        AppendNumberedListItemHTML("Enter 100% to transfer and choose to rotate CLOCKWISE.", sBodyText)
        AppendNumberedListItemHTML("Repeat Dart Transfer (DT) for the skirt back rotating the selected objects COUNTER clockwise.  (Figures 6 and 7).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the objects shown in Figure 8.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) and save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Select objects")
        InsertHelpImageDivider(sBodyText)

        ' Figure 8 is shown in two images, the selection and then the result. Each has its own
        ' divider, so the pair reads as two separate figures sharing one number.
        sImageName = sImagePath & "culottes\culotte8a.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Delete objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw Hemline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To draw the front hemline, choose Arc (AR) and SNAP to points 1a, 1b, and 1c (Fig. 9).", sBodyText)
        AppendNumberedListItemHTML("Repeat Arc (AR) and SNAP to points 2a, 2b, and 2c to draw the back hemline.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) and save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. Draw hemlines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw Waistline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR), then SNAP to point 1a and SNAP to point 1b (Fig. 10).", sBodyText)
        ' The waistline's middle point is a free click rather than a snap. Its position is judged
        ' from the preview arc, and the back waistline repeats this between 2a and 2b.
        AppendNumberedListItemHTML("CLICK somewhere between the left dart leg and the sideseam to place point 1c (Fig. 10).  ", sBodyText)
        AppendNumberedListItemHTML("Watch the rubberbanding arc to determine a pleasing location for the point.", sBodyText)
        AppendNumberedListItemHTML("Repeat to draw the back waistline SNAPPING to point 2a and 2b.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) and save the final patterns (Fig. 11).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "culottes\culotte10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10. Draw waistlines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "culottes\culotte11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11. The finished patterns")

    End Sub

    ''' <summary>
    ''' Emits the petal sleeve lesson. It starts from a fitted sleeve, copies it so front and back
    ''' petals can be cut from separate copies, locates points on the caps and underarms, breaks the
    ''' lines there and deletes the unwanted parts. Curved hemlines then finish each piece. The
    ''' right copy becomes the front petal and the left copy the back, as the step wording for each
    ''' line shows.
    ''' </summary>
    Friend Sub DraftPetalSleeve(ByRef sBodyText As String)

        InsertHelpRow("The petal sleeve has shaped sleeve cap sections crossed over each other at the cap to resemble overlapping flower petals.  The petal sleeve is a classic sleeve with a high sleeve cap and works best in classic armhole that is not dropped off the shoulder.", sBodyText)
        sImageName = sImagePath & "petalSleeve\petalsleeve.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Petal Sleeve")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Delete Objects", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Fitted_Sleeve from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Petal_Sleeve in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the objects shown in Figure 1.", sBodyText)
        AppendNumberedListItemHTML("Select the fitted sleeve and choose Copy Objects (CO).", sBodyText)
        AppendNumberedListItemHTML("Enter 1 for the number of copies and press Apply.", sBodyText)
        AppendNumberedListItemHTML("SNAP to a point on one of the selected objects.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and move the copy to the right of the sleeve.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the copy of the fitted sleeve (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Select and delete objects")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Copy sleeve")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Points", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' All four Locate Points runs use 3 in (7.5 cm): two on the sleeve caps and two on the
        ' underarm seams. Each petal's cap cut and underarm cut are therefore the same distance
        ' from their reference points.
        AppendNumberedListItemHTML("Select the upper and middle front sleeve cap lines on the right sleeve and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, enter 3 (7.5 cm) for the single point distance, and press Apply (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Select the upper and middle back sleeve cap lines on the left sleeve and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2a, enter 3 (7.5 cm) for the single point distance, and press Apply (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Select line 1, the back underarm line on the right sleeve and choose Locate Points (LP) (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a, enter 3 (7.5 cm) for the single point distance, and press Apply (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Select line 2, the front underarm line on the left sleeve and choose Locate Points (LP) (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 2a, enter 3 (7.5 cm) for the single point distance, and press Apply (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Locate points on sleeve caps")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Locate points on underarm seam")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Break Lines", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Scissors needs two snaps; snapping twice to the same located point splits the line there
        ' without removing any length. Each of the four cuts uses the point placed in the previous
        ' list.
        AppendNumberedListItemHTML("Choose Scissors (BR) and CLICK on line 1 (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("SNAP twice to point 1a to break the middle line of the front sleeve cap on the right sleeve.", sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR) and CLICK on line 2 (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("SNAP twice to point 2a to break the back underarm line on the right sleeve.", sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR) and CLICK on line 3 (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("SNAP twice to point 3a to break the middle line of the back sleeve cap on the left sleeve.", sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR) and CLICK on line 4 (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("SNAP twice to point 4a to break the front underarm line on the left sleeve.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the objects shown in Figure 6.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the patterns.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Break sleeve caps and underarm seams")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6.  Select and delete objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw Curved Hemline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Each hemline is a three-point arc with a 0.25 (0.6 cm) bulge. The front bulges right and
        ' the back left, so each curve bows outward from its own petal.
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 1a and SNAP to point 1b (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.6 cm) and press the Enter key to place point 1c (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR) and SNAP to point 2a and SNAP to point 2b (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.6 cm) and press the Enter key to place point 2c (Fig. 7).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final patterns (Fig. 8).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Draw curve hemlines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "petalSleeve\petalsleeve8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. The final patterns")

    End Sub

    ''' <summary>
    ''' Emits the puff sleeve lesson from a straight sleeve. It segments the hem, draws three slash
    ''' lines up through the cap, and pivots four sections open. It then raises and redraws the cap
    ''' and redraws the hem. The opening note says the pivot amounts and cap height can be increased
    ''' for more fullness, so the numbers in the steps are examples rather than fixed values.
    ''' </summary>
    Friend Sub DraftPuffSleeve(ByRef sBodyText As String)

        InsertHelpRow("The puff sleeve can have fullness in the sleeve cap only or the sleeve cap and hemline.  The puff sleeve with fullness in the hemline only is known as the bishop sleeve. Gathers, pleats, or tucks can be used to create the puffed shape.", sBodyText)
        sImageName = sImagePath & "puffsleeve\puffsleeves.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Puff Sleeves")
        InsertHelpImageDivider(sBodyText)

        InsertHelpNoteHTML("  The amount entered to pivot each section and the distance to raise the sleeve cap can vary to create puff sleeves with greater fullness.", sBodyText)

        InsertHelpH3("Open File", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open the Straight_Sleeve from the Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As and save the file as Puff_Sleeve in the Patterns\Examples folder.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpH3("Draw Slash Lines", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the sleeve hemline and choose Segment (SG).", sBodyText)
        ' Four segments give three interior division points on the hem, 1a, 2a and 3a. Each one
        ' starts one of the three slash lines drawn next.
        AppendNumberedListItemHTML("Enter 4 for the number of segments and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 1a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse up above the sleeve cap.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place point 1b (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 2a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse up above the sleeve cap.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place point 2b (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI) and SNAP to point 3a (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse up above the sleeve cap.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place point 3b (Fig. 1).", sBodyText)
        ' The three Intersect steps each trim one slash line to the cap line it crosses, so every
        ' slash ends exactly on the sleeve cap before pivoting.
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on line 1 and CLICK on line 2, the mid front sleeve cap (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on line 3 and CLICK on line 4, the top front sleeve cap (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN) and CLICK on line 5 and CLICK on line 6, the mid back sleeve cap (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Draw slash lines")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Intersect slash lines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Slash and Pivot", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Pivot (SV) and SNAP to point 1a and SNAP to point 1b (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 3.", sBodyText)
        ' The sections pivot by 1 in (2.5 cm) then 2 in (5 cm) on the back, counterclockwise, and
        ' the same amounts on the front, clockwise. The outer section of each side therefore opens
        ' twice as far as the inner one, and the two sides mirror each other.
        AppendNumberedListItemHTML("Enter 1 (2.5 cm) for the distance to pivot, select to rotate COUNTERclockwise, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Pivot (SV) and SNAP to point 1a and SNAP to point 1b (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 4.", sBodyText)
        AppendNumberedListItemHTML("Enter 2 (5 cm) for the distance to pivot, select to rotate COUNTERclockwise, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Pivot (SV) and SNAP to point 1a and SNAP to point 1b (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 5.", sBodyText)
        AppendNumberedListItemHTML("Enter 1 (2.5 cm) for the distance to pivot, select to rotate CLOCKwise, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose Slash/Pivot (SV) and SNAP to point 1a and SNAP to point 1b (Fig. 6).", sBodyText)
        AppendNumberedListItemHTML("Select the objects shown in Figure 6.", sBodyText)
        AppendNumberedListItemHTML("Enter 2 (5 cm) for the distance to pivot, select to rotate CLOCKwise, and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the pattern.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Slash and pivot first back section")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Slash and pivot second back section")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Slash and pivot first front section")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Slash and pivot second front section")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("True the Sleeve Cap", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select and delete the objects shown in Figure 7.", sBodyText)
        AppendNumberedListItemHTML("Select the center line and choose Locate Points (LP) and SNAP to the top point of the selected line.", sBodyText)
        ' The doubled quotes are VB's escape for a literal quote character, so the item text
        ' contains a raw span element with class txt-redbold around "negative 2". That markup is
        ' passed to AppendNumberedListItemHTML as part of the string, unlike the plain text of the
        ' other items.
        AppendNumberedListItemHTML("Enter <span class=""txt-redbold"">negative 2</span> (-5 cm) for the distance and press apply.", sBodyText)
        AppendNumberedListItemHTML("To draw the front sleeve cap, choose Arc (AR).", sBodyText)
        AppendNumberedListItemHTML("SNAP to point 1a and SNAP to point 1b (Fig. 8).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the right.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.6 cm) and press the Enter key to place point 1c (Fig. 8).", sBodyText)
        AppendNumberedListItemHTML("To draw the back sleeve cap, choose Arc (AR).", sBodyText)
        ' Both cap arcs end at 1b, the raised top point, so the front and back caps meet at a
        ' single peak. Their 0.25 bulges point in opposite directions, right and left.
        AppendNumberedListItemHTML("SNAP to point 2a and SNAP to point 1b (Fig. 8).", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse to the left.", sBodyText)
        AppendNumberedListItemHTML("Type 0.25 (0.6 cm) and press the Enter key to place point 2c (Fig. 8).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Select and delete objects")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8. Draw sleeve cap and hemline")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Curved Hemline", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To draw the curved hemline, choose Arc (AR).", sBodyText)
        ' The hemline arc snaps to 3a, 3 and 3c, labels that refer to Figure 8. That image is
        ' placed before this list because the cap steps above cite it too.
        AppendNumberedListItemHTML("SNAP to point 3a, SNAP to point 3, and SNAP to point 3c (Fig. 8).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 9).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "puffsleeve\puff9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. The final pattern")

    End Sub

#End Region

#Region "Pocket Classes"

    ''' <summary>
    ''' Emits the applied (patch) pocket lesson. It draws a rectangle with a hem allowance, offers
    ''' mitred or rounded lower corners as alternatives, and adds a pointed flap. It starts from a
    ''' new drawing rather than an example file, and figures 1 to 5 follow the list that cites each
    ''' of them.
    ''' </summary>
    Friend Sub DraftAppliedPockets(ByRef sBodyText As String)

        InsertHelpRow("Pockets are pouches added to garments to hold items securely.  They can be a decorative as well as functional element of the garment.  Pocket shape, placement, and size should be planned such that they enhance the overall appearance of the garment or provide a necessary function of the garment.  Pocket placement can be used to provide optical illusion to enhance and flatter the figure.", sBodyText)
        InsertHelpRow("Pockets can be designed in all shapes and sizes.  Pockets sewn to the outside of a garment are typically called applied or patch pockets.  These pockets are usually expected to be both decorative and functional.  Pockets such as inseam, welt, and trouser pockets are called integrated or cut-on pockets and are sewn to the inside of a garment.", sBodyText)

        sImageName = sImagePath & "appliedpockets\pockets.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pocket Styles")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Square Pockets", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Rectangle (RE) and CLICK to place the lower left corner.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Patch_Pocket.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse up and to the right.", sBodyText)
        ' Worked entry: 3,5 makes a rectangle 3 in wide and 5 in high, which is a 4 in finished
        ' pocket plus 1 in of hem. The metric version is 7.5 by 12.5 cm, that is 10 + 2.5 cm high.
        AppendNumberedListItemHTML("Type the desired width and height (plus 1 in (2.5 cm) for the pocket opening hem) for the rectangle such as 3,5 (7.5,12.5 cm) for a pocket that is 3 in (7.5 cm) wide and 4 in + 1 in (10 + 2.5 cm) high and press the Enter key to place the upper right corner (Fig. 1).", sBodyText)
        ' Offsetting the top edge by 1 in (2.5 cm) marks the hem foldline. This exactly uses the 1
        ' in added to the height, leaving the 4 in finished pocket below it.
        AppendNumberedListItemHTML("To place the hem foldline, choose Offset (OF), enter 1 (2.5) for the offset distance and press Apply.", sBodyText)
        AppendNumberedListItemHTML("CLICK on the top line of the rectangle, drag the mouse down, and CLICK to place the offset line (Fig. 1).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "appliedpockets\pocket1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Pocket rectangle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Shaped Pockets", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Mitre and Rounding are alternative treatments of the same two lower lines, marked "if
        ' desired". Each has its own short list and figure.
        AppendNumberedListItemHTML("To square the lower corners, if desired, choose Mitre (MT) from the Design menu.", sBodyText)
        AppendNumberedListItemHTML("Click on line 1 and then click on line 2 (Fig. 2).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "appliedpockets\pocket2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Mitre corners")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To round the lower corners, if desired, choose Rounding (RN) from the Design menu.", sBodyText)
        AppendNumberedListItemHTML("Click on line 1 and then click on line 2 (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "appliedpockets\pocket3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Round corners")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Pocket Flap", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To draw the pocket flap, choose Rectangle (RE).", sBodyText)
        AppendNumberedListItemHTML("CLICK to the right of the pocket to place the lower left corner.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse up and to the right.", sBodyText)
        ' Worked flap size: about 1/3 of the 4 in finished pocket height is 1.33 in, rounded in
        ' the example to 1.25 in (3 cm). The width matches the pocket at 3 in (7.5 cm).
        AppendNumberedListItemHTML("Type the desired width (same as the width of the pocket) and height of the flap (typically about 1/3 the height of the pocket) and press the Enter key to place the upper right corner, e.g. 3 (7.5 cm), 1.25 (3 cm).", sBodyText)
        AppendNumberedListItemHTML("Select the bottom line of the flap rectangle and choose Locate Mid Point (LM) (Fig. 4).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "appliedpockets\pocket4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Draw flap and locate mid point")
        InsertHelpImageDivider(sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR) and CLICK on the bottom line of the flap rectangle.", sBodyText)
        AppendNumberedListItemHTML("SNAP twice to the mid point placed on the bottom line of the rectangle.", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP) and SNAP to the mid point of the bottom line of the flap rectangle.", sBodyText)
        AppendNumberedListItemHTML("Hold the Control key down and drag the mouse down.", sBodyText)
        ' Breaking the bottom line at its midpoint and moving that point down 0.5 in (1.25 cm)
        ' turns the flat flap edge into a point. The standard point used for locating is then
        ' deleted so it is not part of the pattern.
        AppendNumberedListItemHTML("Type 0.5 (1.25 cm)  and press the Enter key.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the standard point placed.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final pattern  (Fig. 5).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "appliedpockets\pocket5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Pocket and Flap")

    End Sub

    ''' <summary>
    ''' Emits the cut-on pocket lesson for a princess sheath. The patterns come in from a
    ''' fitted-garment screen with zero seam allowance and are copied for safekeeping. A pocket
    ''' style line splits the side front into upper and lower parts, the lower part joins the front,
    ''' and a pocket bag is drawn and copied. Allowances are then added, and the lesson closes with
    ''' sewing steps. Unlike the other lessons it ends with a numbered list rather than an image.
    ''' </summary>
    Friend Sub DraftCutOnPockets(ByRef sBodyText As String)

        InsertHelpRow("This class will teach you to add a cut-on front pocket to a princess sheath style.", sBodyText)
        sImageName = sImagePath & "cutonpocket\princesspocket.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Princess Sheath with Cut-on Pocket")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draft the Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("In the Cameo Fit Garments module, choose Princess Sheath from the Women's Fit Garments screen.", sBodyText)
        AppendNumberedListItemHTML("You can also draft a princess sheath or gored style in any of the Pattern Libraries.", sBodyText)
        ' Seam allowances are set to 0 before export so the pocket shapes are drafted on the
        ' stitching lines. Allowances are added back with Offset and Intersect at the end of the
        ' lesson.
        AppendNumberedListItemHTML("Set the seam allowances to 0 on the Settings tab.", sBodyText)
        AppendNumberedListItemHTML("Save the patterns and then choose Open Patterns in Pattern Design.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Princess Sheath in Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton1a.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Princess Sheath in Fit Garments")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton1b.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open Princess Sheath in Pattern Design")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Set Up the Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("In Pattern Design, open the princess sheath and ungroup the patterns if they are not already ungrouped.", sBodyText)
        AppendNumberedListItemHTML("Save the file as Cut On Pocket in the Patterns\Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the rectangular marking symbols on the princess style lines (Fig. 2). ", sBodyText)
        AppendNumberedListItemHTML("Select and delete the grainline on the side front.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Select and delete objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Copy the Pattern", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Save the file (Ctrl S).", sBodyText)
        ' Select All then Copy duplicates every pattern. The copy is the one edited, and the
        ' original is kept beside it for reference.
        AppendNumberedListItemHTML("Choose Select All (SA) and then choose Copy (CO).  (I like to work on a copy and keep the original patterns for reference.)", sBodyText)
        AppendNumberedListItemHTML("Enter 1 for the number of copies and press Apply.", sBodyText)
        AppendNumberedListItemHTML("Drag the copy to the right of the selected objects (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Save the file (Ctrl S)", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Make a copy")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Draw the Style Line", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("On the side front, use the Line (LI) or Arc (AR) commands to draw the desired shape of the pocket opening. Figure 4 illustrates some of the options.", sBodyText)
        ' Copying the style line onto itself by snapping twice to point 1 leaves two identical
        ' objects in one place. One copy goes with the lower side front that is moved away, and
        ' the other stays as the upper side front's edge.
        AppendNumberedListItemHTML("Choose the Copy (CO) tool and make one copy of the object(s) just drawn directly on top of themselves by snapping TWICE to point 1.", sBodyText)
        AppendNumberedListItemHTML("Hold the SHIFT key down and CLICK to select one copy of the pocket opening, the two lower seam lines, the lower hem. The selected objects will turn red.", sBodyText)
        ' The steps cite Figure 7, but Figures 4 to 7 are all placed after this list, in number
        ' order.
        AppendNumberedListItemHTML("Drag the mouse to move the selected objects down away from the upper side front. (Fig. 7)", sBodyText)
        AppendNumberedListItemHTML("Click down anywhere on the screen to deselect the objects.", sBodyText)
        AppendNumberedListItemHTML("You now have three main pieces making up the front of the garment. ", sBodyText)
        AppendNumberedListItemHTML("Save the file (Ctrl S).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4.  Style line options")
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "cutonpocket\cuton5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Copy the style line")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. Selected objects turn RED")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7. Three patterns")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("Complete the Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Draw a selection window around the lower side front.", sBodyText)
        ' Right-button snaps move the lower side front from point 1 to point 2, next to the center
        ' front, so it can be combined with the front piece. The two lower bodice front lines it
        ' replaces are then deleted.
        AppendNumberedListItemHTML("SNAP with the right mouse button to point 1 in Figure 8. Drag the objects near to the center front and SNAP with the right mouse button to point 2 in Figure 8.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the two lower lines on the bodice front (Fig. 8a).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton8.png"
        ' Figure 8 is placed without a divider, so it and Figure 8a appear together as one
        ' before-and-after pair.
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8")

        sImageName = sImagePath & "cutonpocket\cuton8a.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8a")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Make the Pocket Bag", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The only depth limit given is that the bag must not hang below the hemline. Its shape is
        ' otherwise left to the reader.
        AppendNumberedListItemHTML("Draw the desired shape of the pocket bag as shown in Figure 9.  The bag can be rounded or rectangular as desired. Just make sure it does not hang lower than the hemline.", sBodyText)
        AppendNumberedListItemHTML("Select the pocket top style line and the pocket bag.", sBodyText)
        AppendNumberedListItemHTML("Choose the Copy (CO) tool and make one copy offsetting it off to one side of the side front (Fig. 10).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9. Draw the pocket bag")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10. Copy the pocket bag")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Finish the Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Use the Offset (OF) tool to add the seam allowances to the front, side front, and pocket bag.", sBodyText)
        AppendNumberedListItemHTML("Use the Intersect (IN) tool to complete the seam allowances (Fig. 12).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "cutonpocket\cuton12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 12")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Construct the Pocket", sBodyText)

        ' The construction steps are the lesson's last content and no image follows. They list
        ' sewing order: bag to lower piece, bag to upper pocket, princess seam, then security
        ' stitches at the pocket side.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To construct your front, sew the pocket bag to the Front/Lower Side Front piece, right sides together and then flip to the wrong side. ", sBodyText)
        AppendNumberedListItemHTML("Sew the pocket bag to the pocket on the Upper Side Front Piece and sew the princess seam above the hip line. ", sBodyText)
        AppendNumberedListItemHTML("Sew a few security stitches attaching the upper and lower pieces at the pocket side. ", sBodyText)
        AppendNumberedListItemHTML("Continue as for any sheath dress with sleeves/facings or whatever your style selections were.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits the integrated pocket lesson for a skirt front. It draws the pocket entry line and bag
    ''' shape on the front and breaks the front outline where the bag meets it. It then makes copies
    ''' so the skirt front, under pocket and pocket bag can each be isolated. The text says the same
    ''' steps apply to pants.
    ''' </summary>
    Friend Sub DraftIntegratedPockets(ByRef sBodyText As String)

        InsertHelpRow("Integrated or cut-on pockets can be created for pants, skirts, and dresses with waistline seams.  They consist of a pocket bag and pocket facing that are sewn together to create a pouch.  The styleline for the pocket entry can vary as desired.  Instructions for integrated pockets are the same for pants and skirts.", sBodyText)
        InsertHelpH3("Create the Pocket Entry", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose File/Open (FO) and open Skirt_Slopers Examples folder.", sBodyText)
        AppendNumberedListItemHTML("Select and delete the skirt back (pattern on the left).", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save As (FA) and save the file as Integrated_Pocket in the Patterns\Skirts Folder.", sBodyText)
        AppendNumberedListItemHTML("On the skirt front, create the desired pocket entry styleline.  Examples of possible stylelines are shown in Figure 1.  The pocket entry styleline should be large enough for the hand to enter the pocket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1. Pocket Style Lines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Create the Pocket Bag", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Using the Line (LI) and Arc (AR) commands, draw the desired shape of the pocket bag or pouch to the desired pocket depth (Fig. 2).  Use the Locate Point (LP) tool, if necessary.", sBodyText)
        ' Breaking the front outline where the bag crosses it lets each copy made next keep only
        ' the outline segments that belong to its own piece.
        AppendNumberedListItemHTML("Choose the Scissors (BR) tool and break the skirt front at each location where the pocket bag intersects the skirt front boundary (Fig. 3).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2. Pocket Bag Shapes")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3. Break skirt boundaries")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Separate the Pocket and Bag", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the skirt front and choose Copy (CO).", sBodyText)
        ' Two copies plus the original give three sets of outlines. After the deletions in Figure
        ' 5, they become the three pieces named below: skirt front, under pocket and pocket bag.
        AppendNumberedListItemHTML("Enter 2 for the number of copies.", sBodyText)
        AppendNumberedListItemHTML("SNAP to the center front at hem, hold the Control key down, and drag the copies to the right of the skirt front.", sBodyText)
        AppendNumberedListItemHTML("CLICK to place the copies to the right of the skirt front (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Select and delete the objects shown in Figure 5.", sBodyText)
        AppendNumberedListItemHTML("The skirt front, under pocket, and pocket bag will remain.", sBodyText)
        AppendNumberedListItemHTML("Choose File/Save (FS) to save the final patterns (Fig. 6).", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4. Copy skirt front and pocket")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Delete selected objects")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "integratedpocket\pockets6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6. The finished patterns")

    End Sub

#End Region ' Pocket Classes
End Module
