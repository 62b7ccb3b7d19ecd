''' <summary>
''' Builds the Grading chapter of the help system as HTML text, with one Friend Sub per article.
''' Each sub appends headings, paragraphs, arrow-bullet or numbered lists, notes, captioned
''' screenshots and image dividers to the sBodyText string that the caller passes ByRef. All subs
''' write through the same helper calls and the module's private fields, so the caller decides which
''' articles appear, and in what order, by which subs it calls on the same buffer. The global
''' gbPrintDoc flag switches between the printed-guide layout and the on-screen layout: some
''' headings, notes and trailing dividers appear in only one of the two. GRDProject1 through
''' GRDProject12 form one tutorial whose steps select names created in earlier lessons, so their
''' wording must stay consistent across subs.
''' </summary>
Module modGRD
    ''' <summary>
    ''' Built once, when the module's shared fields are first initialized, from whatever
    ''' gsSystemPath holds at that moment. Because the field is ReadOnly, a later change to
    ''' gsSystemPath never reaches it, so the system path must be set before any sub here first
    ''' runs. The trailing backslash lets each relative image name be appended with no separator.
    ''' For example, "GRD\GRD2.png" becomes the system path followed by \Help\Images\GRD\GRD2.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot. Every sub assigns it immediately
    ''' before each PlaceArticleImageBelow call that uses it, so no sub relies on a value left
    ''' behind by another, and the field carries no meaning between calls.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Scratch caption used by only three subs: GRDSizeRanges, GRDSizeTables and GRDRuleTables.
    ''' Each of them assigns it on the line before the image call that reads it. All other subs pass
    ''' the caption as a string literal, so a stale value is never read.
    ''' </summary>
    Private sCaption As String
    'columns spanned in HTML row
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Grade Introduction
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDINtro(ByRef sBodyText As String)
        ' The chapter-level H1 heading is written only when building the printed document. On
        ' screen, this article opens directly at the H2 below. In print, the chapter title lands
        ' wherever the caller places this sub's output in the buffer.
        If gbPrintDoc = True Then InsertHelpH1("Chapter 7: Grading", sBodyText)

        InsertHelpH2("Introduction to Grading", sBodyText)

        ' Paragraph text goes to InsertHelpRow first and the buffer second. The Insert and Append
        ' helpers in this module all use that order: content first, sBodyText last.
        InsertHelpRow("Grading is the process used to stretch or shrink a sample size pattern to create another size.  The Grading Home screen provides access to all of the Grading functions.", sBodyText)
        'picture of screen
        sImageName = sImagePath & "homescreens\grdhome.png"
        ' The home-screen image and the divider after it are written in both print and screen
        ' modes. That differs from the closing divider of most later subs, which appears only when
        ' printing. Here the image sits in the middle of the article, before the steps heading.
        PlaceArticleImageBelow(sBodyText, sImageName, "Grading Home Screen")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grading Steps", sBodyText)

        InsertHelpRow("The following tasks must be completed to grade a pattern using any of the grading methods:", sBodyText)

        ' Opens a list row spanning the three layout columns held in sColSpan. Every
        ' AppendBulletItemHTMLArrow call below must sit between this call and EndBulletListRowHTML
        ' so the items land in the same list. No heading, note or image is written until the list
        ' is closed again.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is called again for every item rather than once per list, so each bullet
        ' gets whatever colour it returns at that moment. Items appear in call order, which here
        ' is the order a user follows to grade a pattern. Keep that sequence when adding or
        ' removing a step.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the base size patterns in Pattern Design, the Fit Garments module, or one of the Pattern Libraries.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Arrange the patterns on screen as described in Help and save the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Style Sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Pattern Sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a size range to include each size and the base size for the range.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Size Table for Measurement Grading and enter the measurements or create a Grade Rule Table for Coordinate or Point Grading and enter the grade rules.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Attach tags or rules to each pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Grade the patterns into a nest of sizes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Edit patterns, if necessary.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Add pattern labels, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the final pattern set.", sBodyText)

        ' Closes the bullet row opened above. The intro ends with this list and has no trailing
        ' image or print-only divider.
        EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the Size Ranges article: a heading, one paragraph, the Set Size Ranges steps as arrow
    ''' bullets, and one captioned screenshot. A divider follows only in print mode. The bullet
    ''' order mirrors the on-screen workflow, from opening the screen through Save, New, Delete and
    ''' Done.
    ''' </summary>
    Friend Sub GRDSizeRanges(ByRef sBodyText As String)

        InsertHelpH2("Size Ranges", sBodyText)

        ' The 20-size limit and the example size formats are help text only. Nothing in this
        ' module checks them, so the wording has to be kept in step with the Size Ranges screen
        ' itself.
        InsertHelpRow("The first step in using the any grading method is to create the size ranges used by your company.  Size ranges can be any desired format such as 2, 4, 6, 8 10 or S, M, L, XL.  You can enter up to 20 sizes per size range.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Grading from the Cameo System Manager.  The Grading screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Size Ranges from the Grading screen.  The Set Size Ranges screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Body Type - women, men or children.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a unique size range name such as Misses or Boys.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the base or sample size for the size range.  We recommend a base or sample size that is in the middle of the complete range of sizes.  See Accuracy in Grading for an explanation.", sBodyText)
        ' vbTab is concatenated between two sentences of this item. In HTML a tab character is
        ' ordinary whitespace, so unless the helper treats it specially it renders like a space.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the complete size range produced.  Use the tab key to move between the boxes.  Sizes must be entered in a row and not a column.  " & vbTab & "We recommend a range of five sizes-- the base size, two smaller sizes, and two larger sizes.  See Accuracy in Grading for details.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To set the line color for the graded size, click in the size text box and then select the color from the drop down color box.  The text box backcolor will change to show the select color.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press  Save to add the Size Range to the Size Range Names list.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press New to clear the boxes and begin a new size range.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select a size range name from the list box and press Delete to remove the size range.  This command CANNOT be undone.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Done when finished.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\GRD2.png"
        ' PlaceArticleImageBelow takes the buffer first, then the full image path, then the
        ' caption. That argument order is the reverse of the Insert and Append helpers, which take
        ' their text first and the buffer last. Mixing them up would pass the image path as the
        ' body text.
        sCaption = "Size Ranges"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' In screen mode the article ends at the image. Only printed output gets a divider after
        ' it, separating this article from whatever the caller appends next.
        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the Measurement Grading Size Tables article. It has two explanatory paragraphs, the
    ''' Size Table Setup steps as arrow bullets ending with a highlighted note, and three
    ''' screenshots separated by unconditional dividers. The final divider is print-only.
    ''' </summary>
    Friend Sub GRDSizeTables(ByRef sBodyText As String)

        InsertHelpH2("Measurement Grading Size Tables", sBodyText)

        ' The paragraphs here describe the measurement method in words only. This sub performs no
        ' calculation; it just writes text to the buffer.
        InsertHelpRow("Size tables contain measurement sets for each size in the size range.  The program compares each measurement in the size to the sample size and makes the appropriate adjustment to create the new size.", sBodyText)
        InsertHelpRow("Grade increments for bust, waist, and hip measurements can be set as desired.  All other measurements will be extrapolated based on bust, waist, and hip measurements to create a set of standard size measurement charts.  These charts are based on Brightthread Labs' extensive experience with body measurements.  Changes to the measurement charts can be made at any time.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose/Edit Size Tables from the Grading screen, measurement grading and press Next.  The Size Table Setup screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Body Type for the style to be graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a new and unique name for the size table.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired size range from the drop down box.  (See Size Ranges)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The size names will appear and the base size will be displayed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Base measurement chart from the drop-down box.  Base measurements must have been entered and saved on the Measurements Charts screen to be available in this box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a table description, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once a size range is chosen, the Grade Increments boxes will appear.  Select the increment to define the bust, waist, and hip growth between each size in the range.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If all grade increments are to be set to the same increment as the first box, check the Set All Grade Increments box at the bottom of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next.  A size table grid will appear with body measurements evolved from the base measurement chart and the grade increments selected.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To make changes to any of the measurements, click on the cell to change and enter the new value. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save when editing is completed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To print the size table, press Print.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open the size table in the Report Editor, press Report.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To export the size table to an ASCII text file or an Excel CSV file, press Export.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To copy a size table to a new size table, open the table to copy and press Copy.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a new table name and press OK.  The new table will be created and the data copies from the original table.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a table, highlight the table name in the list box and press Delete.  This command CANNOT be undone.", sBodyText)
        ' The NOTE label is embedded HTML. Doubled quotes are VB's escape for a literal quote, so
        ' the helper receives class="txt-dkred", and the label's look comes from whatever rule
        ' defines that class for the help page.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkred""><strong>NOTE:  </strong></span> Measurements can be changed in the size table at any time.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\GRD3.png"
        ' Three images follow in a fixed order: the setup screen, the size table grid, then the
        ' export options. Each image has its own sImageName and sCaption assignment, and a divider
        ' sits between each pair. Adding an image means repeating that assignment, call and
        ' divider pattern.
        sCaption = "Create Measurements Size Tables"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\GRD4.png"
        sCaption = "Size Tables"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\MGRTableExport.png"
        ' The export-options image name begins with MGR, marking the measurement side.
        ' GRDRuleTables uses the matching CGR file for coordinate tables.
        sCaption = "Table Export Options"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the Coordinate Grade Rule Tables article. It has three paragraphs on how rules are
    ''' entered, a long arrow-bullet walkthrough of the setup screen and the rule grid, then the
    ''' setup, grid and export screenshots.
    ''' </summary>
    Friend Sub GRDRuleTables(ByRef sBodyText As String)

        InsertHelpH2("Coordinate Grade Rule Tables", sBodyText)

        InsertHelpRow("A grade rule table is a chart or grid where the grade rules or X/Y coordinates reside.  Grade rules in the tables can be applied to any point on any pattern in any file, so you can create tables with as little repetition as possible. ", sBodyText)
        InsertHelpRow("To simplify grade rule table development when the default working unit is set to inches, all grade rules are entered as positive or negative integers.", sBodyText)
        ' Worked example of integer units: an entered value v means v divided by the fraction
        ' denominator. So 8 in 16ths is 8/16 = 0.5 in, 16 in 32nds is 16/32 = 0.5 in, and 32 in
        ' 64ths is 32/64 = 0.5 in. GRDMethods repeats the same explanation in a single paragraph,
        ' so edits belong in both places.
        InsertHelpRow("Fractions or decimals are not used.  For example, if the units are set to 16ths, 1/2 inch would be entered as 8, representing 8/16ths.  If units are set to 32nds, 1/2 inch would be entered as 16, representing 16/32nds.  If units are set to 64ths, 1/2 inch would be entered as 32, representing 32/64ths.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The bullets follow the screen sequence: setup fields first, then Save, Copy and Delete
        ' on the setup screen, then Next into the rule grid. The grid-editing bullets only make
        ' sense after that Next step, so keep them in this order.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Create/Edit Size Tables on the Grading screen.    Choose Coordinate Grading and press Next.  The Grade Rule Table Setup screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the Body Type - women, men, or children - for the style to be graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a new and unique name for the grade rule table.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired size range from the drop down box.  (See Size Ranges on the previous page for information on populating this drop down box.  You must have at least one Size Range for the Coordinate Grading program to function.)  The Base Size and size names will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once a size range is chosen, the Grade Increments boxes will appear.  Select the grade increment to define the bust, waist, and hip growth between each size in the range.  Grade increments will only apply if you choose to generate a rule table.  Grade increments are not relevant to blank grade rule tables.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If all grade increments are to be set to the same increment as the first box, check the Set All Grade Increments box at the bottom of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose to create a blank grade rule table into which you can manually enter all grade rules or select a Table Type and Dart Types and have the program generate an initial grade rule table.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Table types include grade rules for torso garments (garments without a waistline seam), dresses, jumpsuits, pants, skirts, and leotards.  Torso, dress, jumpsuit, and leotard tables will include grade rules for sleeves.  Skirts and pants will include grade rules for waistbands.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If working in inches, set the fractional units for the grade rule table.  This selection will not appear if the default working units are set to centimeters.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a table description, if desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save to create the new Grade Rule Table.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To copy an entire Grade Rule Table to a new, enter a new name in the Table Name box and press the Copy button.  The new table is created and ready to be edited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a Grade Rule Table, highlight the name of the table in the list box and press Delete.  This command CANNOT be undone. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next.  A grade rule table grid will appear.  You are now ready to enter grade rules into the table.", sBodyText)
        ' The Zero rule fills two rows because every rule has an X row and a Y row, as the Add
        ' Rule bullet further down describes.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The first two rows of the grid will be filled in with the Zero grade.  Use this grade rule to apply to all points that do not change from the base size.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Zeros will be automatically added for the base size as this size also does not grade.  These numbers will appear in dark green.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you selected to generate a rule table, the appropriate grade rules will be created and appear in the grid.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "All grade rule descriptions and rules can be edited as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To add a new rule, press Add Rule.  The rule number is automatically assigned for an X value and a Y value.  Enter a description for the grade rule in the Description column in the X row.  For example, Center Front at Neck.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the X  and Y values.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The X and Y values indicate the movement from the base size on the X/Y axis to the different sizes.  Remember that movement is relative to the base size only.  Each cell must have a value in it even if that value is 0.  ", sBodyText)
        ' Sign convention as written: +X is right, −X is left, +Y is up, −Y is down. For example,
        ' a point that moves 1/4 in left and 1/2 in up, entered in 16ths, becomes X = −4 and Y =
        ' 8.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Negative numbers will appear in red.  Movement to the right on the X or horizontal axis will be a positive number.  Movement to the left will be a negative number.  Movement up on the Y or vertical axis will be a positive number.  Movement down on the Y axis will be a negative number.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a rule, select the desired rule in the grid and press Delete.  This command CANNOT be undone.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To copy one row of grade rules to a new row, place the cursor on the row to be copied and press Copy.  Place the cursor on the new row and press the Paste button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reverse the signs for a row of grade rules, select the row and press the Reverse button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To save the grade rule table, press Save.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To print the grade rule table, press Print.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open the grade rule table in the Report Editor, press Report.", sBodyText)
        ' The export formats listed here are text only. The export dialog is shown as the last
        ' image of this sub.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To export the grade rule table to an ASCII text file, an Excel CSF file, or an ASTM-formatted file, press Export and choose the desired file format.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Done when finished entering grade rules to return to the Grading screen.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\GRD8.png"
        ' The setup and grid images are separated by an unconditional divider, and so are the grid
        ' and export images. Only the divider after the export image depends on gbPrintDoc.
        sCaption = "Coordinate Grade Rule Table Setup"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\GRD9.png"
        sCaption = "Coordinate Grade Rule Table"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add image
        sImageName = sImagePath & "GRD\CGRTableExport.png"
        sCaption = "Table Export Options"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Grade Methods
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDMethods(ByRef sBodyText As String)

        ' Writes the Grading Methods article in three H3 sections (Measurement, Coordinate,
        ' Point). Each section has premise paragraphs, an arrow-bullet list and illustrations. The
        ' article closes with an H4 showing the finished nest. Sections are separated by
        ' unconditional dividers and notes, and each list is closed before the next image so
        ' images never fall inside a list row.
        InsertHelpH2("Grading Methods", sBodyText)

        InsertHelpRow("The Cameo Apparel Software System provides three methods for grading patterns - Measurement, Coordinate, and Point.  Each method has its pros and cons.  The types of patterns to be graded and your grading skills will likely determine the method you choose.", sBodyText)

        'Grade Measurements
        InsertHelpH3("Grading - Measurement Method", sBodyText)

        InsertHelpRow("Measurement grading is the easiest and fastest method.  It does not require grading skills, only the abilty totake accurate body measurements.  Most garments can be successfully graded using the Measurement Grading method.  Garments that have been changed dramatically from the basic slopers or body blocks such as historic garments or undergarments such as bras will be difficult to grade using the Measurement Grading method. The Coordinate Grading method would be more suitable for such patterns.", sBodyText)

        ' The premise paragraph introduces the bullet list that follows. Every list in this
        ' article opens with CreateBulletListRowHTML and is closed before its note or image.
        InsertHelpRow("Measurement Grading functions on the following premise:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "A base pattern is created for a specific body or dress form.  The graded patterns will only fit as well as the base pattern fits this body or dress form.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Measurements from the Base size body or dress form are entered into the program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The size range and grade increments between sizes are defined.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns for the body or dress form are tagged to define the location of the bust, waist, hips, etc.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The software explodes the base size pattern into the range of sizes.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'add note
        InsertHelpNoteHTML("Due to the fact that you MUST have a set of body measurements that fit the base patterns, patterns found in historic costume books cannot usually be used ""As Is"".  You must first make the patterns to fit a physical body or dress form so that measurements can be taken for the body or dress form.  This is also true for full-size stock patterns.  You must be able to determine the body measurements the patterns fit to accurately use those patterns in Measurement Grading.", sBodyText)

        'picture of grade measurement size table
        sImageName = sImagePath & "learning\grd\mgrsizetable.png"
        ' The image lives in the learning\grd folder that the tutorial lessons also use. GRDSteps
        ' and GRDProject2 load the same file name, spelled with capitals there, so replacing the
        ' file changes all three articles.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Grading Size Table")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'Grade Coordinates
        InsertHelpH3("Grading - Coordinate Method", sBodyText)

        ' The Coordinate section starts here. Its premise list below has four bullets, against
        ' five in the Measurement list above, and it is followed by a rule-table image and a note
        ' on grain lines.
        InsertHelpRow("Coordinate grading is more difficult to understand and REQUIRES grading skills and practice.  It is the far more flexible method and can be used to grade any pattern shape once the coordinate grade rules have been created.", sBodyText)
        InsertHelpRow("Cameo uses the Cartesian Coordinate System for entering precise locations for points that create a pattern.  The X coordinate specifies the location of the point on the horizontal axis which changes the width of the patterns.  The Y coordinate specifies the location of the point on the vertical axis which changes the height of the patterns.  A chart or spreadsheet called the grade rule table is where these grade rules or X/Y coordinates reside.", sBodyText)
        InsertHelpRow("When grading a pattern, construction points on the sample or base size become origin points with a 0,0 location on the X/Y axis.  Grade rules are developed based on movements in the X and Y directions from a selected origin point.  Grade rules in the tables can be applied to any point on any pattern in any file, so you can create tables with as little repetition as possible.", sBodyText)
        'picture of caretsian coords
        sImageName = sImagePath & "learning\grd\CartesianCoor.png"
        ' Three illustrations build the coordinate idea in turn: the bare axes, the grading
        ' locations on a pattern, then the axes laid over those locations. A divider follows each
        ' one.
        PlaceArticleImageBelow(sBodyText, sImageName, "Cartesian Coordinate System")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grading locations
        sImageName = sImagePath & "learning\grd\grdcartesian1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grading Locations")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of caretsian coords
        sImageName = sImagePath & "learning\grd\grdcartesian2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cartesian Coordinates Applied to Grading Locations")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        ' Same integer-unit explanation as in GRDRuleTables, here as one paragraph. The inches
        ' condition is wrapped in a strong tag. For example, 8 in 16ths is 8/16 = 1/2 in.
        InsertHelpRow("To simplify grade rule table development when the <strong>default working unit is set to inches</strong>, all grade rules are entered as positive or negative integers.  Fractions or decimals are not used.  For example, if the units are set to 16ths, 1/2 inch would be entered as 8, representing 8/16ths.  If units are set to 32nds, 1/2 inch would be entered as 16, representing 16/32nds.  If units are set to 64ths, 1/2 inch would be entered as 32, representing 32/64ths.", sBodyText)

        InsertHelpRow("Coordinate Grading functions on the following premise:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "A base pattern is created for a specific body or dress form.  The Base (or sample size) pattern must fit the body or dress form to your quality standards.  The graded patterns will only fit as well as the base pattern fits this body or dress form.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "A grade rule table is created describing movements in the X (width) and Y (height) directions \ needed to change the sample size patterns to the range of standard sizes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Rules are assigned to points on the Base size patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The software explodes the Base patterns into the range of sizes.", sBodyText)

        EndBulletListRowHTML(sBodyText)


        'picture of grade coordinate range
        sImageName = sImagePath & "learning\grd\CGRTable.png"
        ' CGRTable.png is also used in GRDSteps and GRDProject3, so one file serves three
        ' articles.
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Grade Rule Table")

        'create HR divider
        InsertHelpImageDivider(sBodyText)
        'add note
        InsertHelpNoteHTML("We recommend that you develop your coordinate grade rules with all pattern grain lines in either the vertical or horizontal direction. Make a choice and stick with it.  If you rotate a pattern and then apply the grade rules, the X and Y values will be reversed and the patterns will not grade properly.", sBodyText)

        'Grade Points
        InsertHelpH3("Grading - Point Method", sBodyText)

        ' The Point section states in bold, through an inline strong tag, that Point Grading does
        ' not work with Measurement Grading. The section sits last, after the Coordinate material
        ' it builds on.
        InsertHelpRow("The Point Grade method also uses X/Y coordinates to grade patterns and does require grading skill.  The Point Grade method works in conjunction with the Coordinate Grading method to help develop grade rules for unusual pattern shapes.  <strong>Point Grading does not work with Measurement Grading.</strong>", sBodyText)

        InsertHelpRow("Point Grade allows you to:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Develop COORDINATE grade rules one by one by entering values in a chart and applying them to a specific point on a pattern.  These rules can be committed to the grade rule table once you are satisfied with them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose grade rules from the grade rule table to apply to a specific point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Develop accurate grade rules using the Move Point tool to create a desired shape and then finding and saving the grade rules to be used on other patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "With the Point Grade method, you will choose a style and a grade rule table.  Each line and arc will be graded one at a time.  After all the points on an object have been attached, the line or arc is graded.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of point grade screen
        sImageName = sImagePath & "learning\grd\PGR1.png"
        ' PGR1.png is reused by GRDProject9 under a different caption, so replacing the file
        ' changes both articles.
        PlaceArticleImageBelow(sBodyText, sImageName, "Point Grade")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        ' Written as an H4, so it nests under the Point Grading H3 rather than opening a fourth
        ' method section.
        InsertHelpH4("Finished Graded Patterns", sBodyText)

        'picture of finished graded nest
        sImageName = sImagePath & "learning\grd\gradingfinal.png"
        ' gradingfinal.png is also the closing image of GRDSteps.
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Graded Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDSteps
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDSteps(ByRef sBodyText As String)

        ' Writes the Learning Grading article as eight H4 steps. Each step is a short arrow-bullet
        ' list, closed before its screenshot or screenshots. Every image except the last is
        ' followed by an unconditional divider.
        InsertHelpH2("Learning Grading", sBodyText)

        InsertHelpRow("The following tasks must be completed to grade patterns using any of the grading methods:", sBodyText)

        ' Step numbers are typed into each heading's text. Nothing computes them, so inserting or
        ' removing a step means renumbering every later heading by hand.
        InsertHelpH4("Step 1 - Enter Body Measurements ", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "For Measurement Grading, enter and save the BASE measurement chart used to create the base patterns that will be graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The measurements must be taken from a fit model or dress form according to our instructions.", sBodyText)

        EndBulletListRowHTML(sBodyText)
        'picture of measurement chart
        sImageName = sImagePath & "Measurements\measwomen.png"
        ' The measurement chart image comes from the Measurements folder rather than learning\grd,
        ' and the caption is passed as a literal.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Chart")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Step 2 - Create the Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Create, edit and save the patterns to the body measurements in the Pattern Design module.", sBodyText)
        ' The NOTE label here uses the txt-redbold class, whereas GRDSizeTables uses txt-dkred for
        ' its NOTE label. Each label takes the look of its own class.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-redbold"">NOTE: </span> The patterns to be graded MUST fit these base measurements for the graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Test fit the patterns on the fit model or dress form.", sBodyText)
        ' Article titles wrapped in spans of class textHelpLabel are styled text, not links.
        ' Readers find those articles by title, so the titles must match the article headings
        ' elsewhere in the help.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the <span class=""textHelpLabel"">Determining Your Fit Models, Creating Proper Patterns, and Determining Base Sizes </span>articles for details on best practices for creating patterns to be graded.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Designate reference lines such as grade lines, mirror lines, and grainlines in the Pattern Design module, if needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Arrange the patterns on the Pattern Design screen as described in the chapter on Grading in the Cameo Help Guide or the article on <span class=""textHelpLabel"">Determining the Body Side</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the patterns in Pattern Design.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of patterns to grade
        sImageName = sImagePath & "learning\grd\Patterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns to Grade")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Step 3 - Create a Style Sheet", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the style sheet in Style Manager.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of style sheet
        sImageName = sImagePath & "sm\stylesheet1.png"
        ' Steps 3 and 4 take their images from the sm folder, which holds the Style Manager
        ' screenshots; the other steps use learning\grd or Measurements.
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Step 4 - Create a Pattern Sheet", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the pattern sheet in Style Manager", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""textHelpLabel"">Determining the Body Side</span>.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of pattern sheet
        sImageName = sImagePath & "sm\patternsheet3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Step 5 - Create a Size Range", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The size range should include each standard size and the base size for the range.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Set the desired line colors for each size in the range.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review <span class=""textHelpLabel"">Chapter 7: Grading</span> in the Help Guide.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of grade size range
        sImageName = sImagePath & "learning\grd\sizeranges.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grading Size Range")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        ' Step 6 covers both methods. Its two bullets, measurement first, are matched by two
        ' images in the same order, with a divider between them.
        InsertHelpH4("Step 6 - Create a Rule Table", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "For Measurement Grading, create a size table and enter the body measurements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For Coordinate Grading, create a grade rule table and enter the x/y coordinates.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of grade size table
        sImageName = sImagePath & "learning\grd\MGRSizeTable.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Size Table")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grade coordinate range
        sImageName = sImagePath & "learning\grd\CGRTable.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Rule Table")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        ' Step 7 repeats the two-method pattern: tags for Measurement Grading and rules for
        ' Coordinate Grading, with one image for each in bullet order.
        InsertHelpH4("Step 7 - Attach the Tags or Rules.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "For Measurement Grading, attach tags.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For Coordinate Grading, attach grade rules.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the article on <span class=""textHelpLabel"">Attaching Tags</span> for suggested tags.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of tags on pattern
        sImageName = sImagePath & "learning\grd\Cameo100Tags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Grading Tags")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of rules on pattern
        sImageName = sImagePath & "learning\grd\Cameo100Rules.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Grade Rules")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Step 8 - Grade the Patterns", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Grade the patterns to the measurement size table or coordnate grade rule table.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Edit the graded patterns to include pattern labels.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the final pattern set.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of grade nested patterns
        sImageName = sImagePath & "learning\grd\gradingfinal.png"
        ' The last image ends the article. Only in print mode does a divider follow it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Graded Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Grade Base Sizes
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDBaseSize(ByRef sBodyText As String)

        ' Writes the Grading Base Sizes article: an H2 with two H3 sections. The first is a
        ' paragraph plus an important note; the second is an arrow-bullet list on increments. Four
        ' screenshots follow, covering the size range and the increments for both the 6 to 14
        ' range and the 16 to 24 range.
        InsertHelpH2("Grading Base Sizes", sBodyText)

        InsertHelpH3("Determining the Base Size", sBodyText)

        ' Worked example from the text: for sizes 6 to 24 in steps of 2, base 10 covers 6, 8, 12
        ' and 14 (two sizes either side) and base 20 covers 16, 18, 22 and 24. That is why the
        ' images below come as a pair for base 10 and a pair for base 20.
        InsertHelpRow("To retain the desired style characteristics, a sample or base size pattern should be sized no more than two or three sizes in either direction of the base size.  For example, if patterns are desired for general sizes 6 through 24, a base size pattern would be needed in a size 10 and a size 20.  Sizes close to the 6 through 14 would be evolved from the size 10.  Sizes close to a 16 through 24 would be resized using the size 20 as the base size. ", sBodyText)
        ' The Important label is a span inside a note, so it gets the note's styling plus the
        ' txt-redbold class.
        InsertHelpNoteHTML("<span class=""txt-redbold"">Important:</span>  The Base measurements entered in Measurement Grading MUST be the same measurements used to draft the base patterns that will be sized in Measurement Grading.", sBodyText)

        InsertHelpH3("Grading Increments", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The growth of the smaller sized patterns is usually not as great as the larger sized patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Sizes 6 through 14 may change 1 1/2 inches (3.75 cm) per size in circumference while sizes 16 through 24 may change 2 1/2 inches (6 cm) per size in circumference.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "When grading patterns for very large individuals, the change in circumference may be even greater, sometimes up to 4 inches (10 cm) per size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Children's patterns will have smaller increments between each of the sizes. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-redbold"">The amount of growth between sizes is determined by your company's sizing requirements.</span>", sBodyText)

        EndBulletListRowHTML(sBodyText)

        'picture of grade size range 10
        sImageName = sImagePath & "learning\grd\sizeranges10.png"
        ' For each base, the images alternate a size range and then its increments, with 10 before
        ' 20. The dividers between them are unconditional; only the final one is print-only.
        ' sizeranges10.png is reused by GRDProject1.
        PlaceArticleImageBelow(sBodyText, sImageName, "Size Range 6 to 14")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grade increments 10
        sImageName = sImagePath & "learning\grd\gradeincrements10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grade Increments for Size Range 6 to 14")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grade size range 20
        sImageName = sImagePath & "learning\grd\sizeranges20.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Size Range 16 to 24")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grade increments 20
        sImageName = sImagePath & "learning\grd\gradeincrements20.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grade Increments for Size Range 16 to 24")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject1
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject1(ByRef sBodyText As String)

        ' Opens the Grading Projects section with an H1 that is written in both modes, unlike the
        ' print-only H1 in GRDINtro. Lessons 2 to 12 add only H2 headings, so they sit under this
        ' H1 only when the caller appends them after this sub.
        InsertHelpH1("Grading Projects", sBodyText)

        ' Screen-only block. In print mode the section goes straight from the H1 to the
        ' prerequisites note.
        If gbPrintDoc = False Then

            InsertHelpNoteHTML("The Grading projects can also be found in the Cameo Projects Guide.", sBodyText)

            'picture of help guides large
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            ' This image path is built from gsSystemPath at call time rather than from sImagePath,
            ' so it follows the current system path even if that changed after the module's fields
            ' were initialized. When the path has not changed, both resolve under the same
            ' Help\Images folder.
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")

            'create HR divider
            InsertHelpImageDivider(sBodyText)

        End If

        'add note
        InsertHelpNoteHTML("<strong> The Pattern Design, Style Sheet, and Pattern Sheet Projects MUST be completed prior to continuing with the Grading Project.</strong>", sBodyText)

        InsertHelpH2("Lesson 1: Create Size Range", sBodyText)

        InsertHelpRow("A range of sizes will be developed from a base size.  In this lesson, the range of sizes will be defined and given a name.  Size Ranges can be used for both Measurement and Coordinate grading methods.", sBodyText)

        ' CreateNumberedListRowHTML takes a Boolean before the column span, and every numbered
        ' list in this module passes True. Each one is closed by EndNumberedListRowHTML before any
        ' heading, note or image is written.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose Grading from the System Manager.", sBodyText)
        AppendNumberedListItemHTML("Choose Size Ranges from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        ' The range name "Misses Skirt 6 to 14" entered here is selected again in Lessons 2 and 3.
        ' Renaming it means updating the text of those subs as well.
        AppendNumberedListItemHTML("Enter Misses Skirt 6 to 14 as the Size Range Name.", sBodyText)
        ' Five sizes, because the list 6, 8, 10, 12, 14 has five entries. Size 10 is the middle
        ' entry, matching GRDSizeRanges' advice to keep the base size mid-range.
        AppendNumberedListItemHTML("Enter 5 for the number of sizes.", sBodyText)
        AppendNumberedListItemHTML("Enter 10 for the Base Size.", sBodyText)
        AppendNumberedListItemHTML("Enter size 6, 8, 10, 12, 14 for the Sizes.", sBodyText)
        AppendNumberedListItemHTML("Press Save to save the new size range.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of grade size ranges
        sImageName = sImagePath & "learning\grd\sizeranges10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Size Ranges")
        ' Unless printing, nothing separates this lesson's image from the next lesson's H2
        ' heading.
        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject2
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject2(ByRef sBodyText As String)

        ' Writes Lesson 2, the measurement size table. It gives one numbered list of steps, then
        ' after a divider the increment values that the "Set the Grade Increments" step refers to,
        ' then two screenshots.
        InsertHelpH2("Lesson 2: Create Size Table - Measurement Method", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose Size Tables from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Measurement for the grading method.", sBodyText)
        AppendNumberedListItemHTML("Enter Misses Measurement Size Table for the Table Name.", sBodyText)
        AppendNumberedListItemHTML("Select Misses Skirt 6 to 14 for the Size Range.", sBodyText)
        AppendNumberedListItemHTML("Select Base 10 for the Base Measurement Chart.", sBodyText)
        ' The values this step refers to are not in this numbered list. They are written further
        ' down as a separate bullet list under their own H3, after this list has been closed.
        AppendNumberedListItemHTML("Set the Grade Increments as follows:", sBodyText)
        AppendNumberedListItemHTML("The grade increment represents the number of inches/centimeters between sizes for the bust, waist, and hip.", sBodyText)
        AppendNumberedListItemHTML("Press Save to create and save the Size Table.", sBodyText)
        AppendNumberedListItemHTML("Press Next to generate the Size Table.", sBodyText)
        AppendNumberedListItemHTML("Press Done.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grade Increments", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Read from base 10: size 12 is 2.5 in above it and size 14 is 2.5 + 3 = 5.5 in above;
        ' size 8 is 2 in below and size 6 is 2 + 1 = 3 in below. The same four lines open the
        ' increment list in GRDProject3.
        AppendBulletItemHTMLArrow(GetArrowColor(), "6 to 8 = 1 in (2.5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "8 to 10 = 2 in (5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "10 to 12 = 2.5 in (6 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "12 to 14 = 3 in (7.5 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        'picture of grade create measurement size table
        sImageName = sImagePath & "learning\grd\MGRCreateTable.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Measurement Grading Table")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of grade size table
        sImageName = sImagePath & "learning\grd\MGRSizeTable.png"
        ' MGRSizeTable.png also appears in Step 6 of GRDSteps.
        PlaceArticleImageBelow(sBodyText, sImageName, "Size Table")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject3
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject3(ByRef sBodyText As String)

        ' Writes Lesson 3, the coordinate grade rule table. The layout matches Lesson 2: a
        ' numbered list, a divider, an increments list under an H3, then the create-table and
        ' rule-table screenshots.
        InsertHelpH2("Lesson 3: Create Coordinate Grade Rule Table - Coordinate Method", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The first numbered item is an explanation rather than an action, so the first real step
        ' carries the number 2.
        AppendNumberedListItemHTML("In Coordinate Grading, a Grade Rule Table is created containing the X,Y grade rule coordinates.  These coordinates define the growth or shrinkage of the base pattern and create a new size.", sBodyText)
        AppendNumberedListItemHTML("Choose Size Tables from the Grading Screen.", sBodyText)
        AppendNumberedListItemHTML("Select Coordinate for the grading method.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women on the Grade Rule Table Setup screen.", sBodyText)
        ' "Misses Coordinate Table", named here, is the table picked in Lessons 5, 7 and 9, so
        ' those subs must use the same name.
        AppendNumberedListItemHTML("Enter Misses Coordinate Table for the Grade Rule Table Name.", sBodyText)
        ' 16ths fixes the scale of every generated rule value; for example, 8 means 8/16 = 1/2 in.
        ' With centimetres as the working unit, the text says this choice is not offered.
        AppendNumberedListItemHTML("Set the Fractional Units to 16ths.   This project assumes that working units are set to Inches.  If working units are set to Centimeters, the fractional units setting will not be available.", sBodyText)
        AppendNumberedListItemHTML("To choose the size range, select Misses Skirt 6 to 14 from the Size Range drop down box.", sBodyText)
        AppendNumberedListItemHTML("Choose Skirt for the Table Type.", sBodyText)
        AppendNumberedListItemHTML("Choose Generate Rule Table and check the box next to the Waist Lower dart type.", sBodyText)
        AppendNumberedListItemHTML("Set the Grade Increments as follows:", sBodyText)
        AppendNumberedListItemHTML("The grade increment represents the number of inches/centimeters between sizes for the bust, waist, and hip.", sBodyText)
        AppendNumberedListItemHTML("Press Save to create the Grade Rule Table.", sBodyText)
        AppendNumberedListItemHTML("Press Next and the grade rule table will be displayed.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading Home screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grade Increments", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "6 to 8 = 1 in (2.5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "8 to 10 = 2 in (5 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "10 to 12 = 2.5 in (6 cm)", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "12 to 14 = 3 in (7.5 cm)", sBodyText)
        ' This list has a fifth entry, for size 14, which the Lesson 2 list does not have. The
        ' first four lines match Lesson 2 exactly.
        AppendBulletItemHTMLArrow(GetArrowColor(), "14 = 3 in (7.5 cm)", sBodyText)
        EndBulletListRowHTML(sBodyText)

        'picture grade create coordinate rule table
        sImageName = sImagePath & "learning\grd\CGRCreateTable.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Coordinate Grading Table")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture grade coordinate range
        sImageName = sImagePath & "learning\grd\CGRTable.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grade Rule Table")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes Lesson 4, attaching measurement tags, in two H3 parts: setup and attaching. Each part
    ''' is a numbered list closed before its images, followed by two reference notes, each placed
    ''' directly before the image it describes.
    ''' </summary>
    Friend Sub GRDProject4(ByRef sBodyText As String)


        InsertHelpH2("Lesson 4: Attach Tags - Measurement Grading", sBodyText)

        InsertHelpRow("To grade patterns via the Measurement method, tags must first be attached to the patterns to set the location of the waist, hips, darts, etc.", sBodyText)

        InsertHelpH3("Tags Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To attach tags for Measurement Grading, choose Attach Tags/Rules from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Measurement for the grading method.  The Tag Set Up screen will appear.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        ' Cameo_100 is also the style selected in Lessons 5, 6, 7 and 9, so the tutorial relies on
        ' this exact style name throughout.
        AppendNumberedListItemHTML("Select Cameo_100 style from the Styles list box and press Next.  The Attach Tags screen will appear.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of attach tags setup screen
        sImageName = sImagePath & "learning\grd\MGRTagsSetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Tags Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Tags", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The text-height step comes first because, as the item says, the setting locks once the
        ' first tag is attached.
        AppendNumberedListItemHTML("Set the text height to 0.75 in (2 cm) on the toolbar.  This setting will become disabled upon attaching the first rule.", sBodyText)
        AppendNumberedListItemHTML("Tag the skirt front.  All construction points will receive a tag.  To attach a tag, double click on the corresponding tag number to set the tag for the circled point.", sBodyText)
        AppendNumberedListItemHTML("Proceed around the skirt front pattern until all tags have been attached and Next is enabled.  The order in which the points become circled may vary depending upon how the patterns were created.", sBodyText)
        AppendNumberedListItemHTML("When tagging the skirt front is completed, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach tags around the skirt back pattern.", sBodyText)
        AppendNumberedListItemHTML("When tagging the skirt back is completed, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach tags around the waistband pattern.", sBodyText)
        AppendNumberedListItemHTML("Press Save when all tags have been applied.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Welcome screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of tags toolbar
        sImageName = sImagePath & "learning\MTF\TagsToolbar.png"
        ' TagsToolbar.png comes from the learning\MTF folder, unlike the other images in this
        ' lesson.
        PlaceArticleImageBelow(sBodyText, sImageName, "Body Side")
        'create HR divider
        InsertHelpImageDivider(sBodyText)
        'picture of attach tags screen
        sImageName = sImagePath & "learning\grd\MGRAttachTags.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Tags")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add note
        InsertHelpNoteHTML("Pay close attention to the Side of the Body selection as it changes the tags that are attached.", sBodyText)
        'picture of tags
        sImageName = sImagePath & "learning\bodyside\BodySideTags.png"
        ' BodySideTags.png comes from learning\bodyside. The note written just before it explains
        ' what the image shows, so keep the note and the image together.
        PlaceArticleImageBelow(sBodyText, sImageName, "Body Side")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add note
        InsertHelpNoteHTML("As a reference, the image below shows the tags for each point on the skirt patterns.  For points that do not have a corresponding tag name, use the tag description for the point closest to the construction point location.", sBodyText)

        'picture of tags
        sImageName = sImagePath & "learning\grd\Cameo100Tags.png"
        ' Cameo100Tags.png also appears in Step 7 of GRDSteps.
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Tags for Cameo 100")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject5
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject5(ByRef sBodyText As String)

        ' Mirrors the structure of GRDProject4, with rules in place of tags: a setup list and
        ' image, then the attach list, the toolbar and screen images, and a reference note
        ' followed by its image.
        InsertHelpH2("Lesson 5: Attach Rules - Coordinate Grading", sBodyText)

        InsertHelpRow("To grade patterns via the Coordinate method, grade rules must be assigned to the points on the patterns.  Each construction point will receive a grade rule.", sBodyText)

        InsertHelpH3("Rules Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To attach the grade rules, choose Attach Tags/Rules from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Coordinate for the grading method.  The Rules Setup screen will appear.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        AppendNumberedListItemHTML("To choose the style to grade and grade rule table to use, in the Styles list box, select Cameo_100.", sBodyText)
        ' Picks the rule table created in Lesson 3 by its exact name.
        AppendNumberedListItemHTML("In the Rule Tables list box, select Misses Coordinate Table.  ", sBodyText)
        AppendNumberedListItemHTML("Press Next and the Attach Rules screen will appear.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of attach rules setup screen
        sImageName = sImagePath & "learning\grd\CGRRulesSetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Rules Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Rules", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' As in Lesson 4, the text height is set before anything else because the item says it
        ' locks after the first rule.
        AppendNumberedListItemHTML("Set the Rule Text Height to 0.75 (2 cm).  This setting will become disabled upon attaching the first rule.", sBodyText)
        AppendNumberedListItemHTML("All construction points will receive a grade rule.  To attach a rule, double click on the corresponding rule number to set the rule for the circled point.", sBodyText)
        AppendNumberedListItemHTML("Proceed around the skirt front pattern until all rules have been attached and the Next button is enabled.  The order in which the points become circled may vary depending upon how the patterns were created.", sBodyText)
        AppendNumberedListItemHTML("When all points have been assigned a grade rule on the skirt front, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach rules to the skirt back.  A construction point on the skirt back will be circled.  Add rules around the skirt back pattern.", sBodyText)
        AppendNumberedListItemHTML("When grade rules have been applied to all points on the skirt back, press Next.", sBodyText)
        AppendNumberedListItemHTML("Attach rules to the waistband.  A construction point on the waistband will be circled.  Add rules around the waistband pattern.", sBodyText)
        AppendNumberedListItemHTML("Press Save when all rules have been applied.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading Home screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of rules toolbar
        sImageName = sImagePath & "learning\grd\RulesToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Set Text Height")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of attach rules screen
        sImageName = sImagePath & "learning\grd\CGRAttachRules.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Rules")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add note
        InsertHelpNoteHTML("As a reference, the image below shows the grade rules that should be attached to each point on the patterns.  For points that do not have a corresponding rule number, use the tag description for the point closest to the construction point location.", sBodyText)

        'picture of rules big
        sImageName = sImagePath & "learning\grd\cameo100rules.png"
        ' cameo100rules.png names the same file, apart from letter case, that GRDSteps loads as
        ' Cameo100Rules.png.
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Rules for Cameo 100")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject6
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject6(ByRef sBodyText As String)

        ' Writes Lesson 6: a numbered list for the measurement grade setup and another for the
        ' grade run, each followed by screenshots, ending with the finished nest.
        InsertHelpH2("Lesson 6: Grade Patterns - Measurement Grading", sBodyText)

        InsertHelpRow("Grade Patterns will apply the rules from the selected Size Table to the base patterns and create a graded nest.", sBodyText)

        InsertHelpH3("Measurement Grade Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose Grade Patterns from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Measurement as the grade method.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        AppendNumberedListItemHTML("Choose the style to grade.  Select Cameo_100.", sBodyText)
        ' Picks the size table created in Lesson 2 by its exact name.
        AppendNumberedListItemHTML("Select Misses Measurement Size Table for the Grade Rule Table.", sBodyText)
        AppendNumberedListItemHTML("Check the box to grade with line types and select the desired line width.", sBodyText)
        AppendNumberedListItemHTML("Press Next to go to the Grade Patterns screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of measurement grade setup
        sImageName = sImagePath & "learning\grd\mgrgradesetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Grading Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grade Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The grade run is a single press of Grade followed by Save, so this list is short; the
        ' result is shown by the two images below.
        AppendNumberedListItemHTML("To grade the pattern, press the Grade button on the Grade Patterns screen.  Please be patient.  This may take a minute.  Wait for all patterns to become a nest.", sBodyText)
        AppendNumberedListItemHTML("Press Save.  The image below shows the finished graded nest.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading Home Screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of measurement grading
        sImageName = sImagePath & "learning\grd\MGRGrade.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Grade Patterns")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of nested patterns
        sImageName = sImagePath & "learning\grd\MGRGradingDone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Graded Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject7
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject7(ByRef sBodyText As String)
        ' Coordinate counterpart of GRDProject6, with the same layout. It selects the Misses
        ' Coordinate Table from Lesson 3 instead of a size table.
        InsertHelpH2("Lesson 7: Grade Patterns - Coordinate Grading", sBodyText)

        InsertHelpRow("Grade Patterns will apply the rules from the selected Grade Rule Table to the base patterns and create a graded nest.", sBodyText)

        InsertHelpH3("Coordinate Grade Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose Grade Patterns from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Coordinate as the grade method.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women.", sBodyText)
        AppendNumberedListItemHTML("Choose the style to grade.  Select Cameo_100.", sBodyText)
        AppendNumberedListItemHTML("Select Misses Coordinate Table for the Grade Rule Table.", sBodyText)
        AppendNumberedListItemHTML("Check the box to grade with line styles and select the desired line width.", sBodyText)
        AppendNumberedListItemHTML("Press Next to go to the Grade Patterns screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of coordinate grade setup
        sImageName = sImagePath & "learning\grd\CGRGradeSetup.png"
        ' CGRGradeSetup.png is reused by GRDProject9 under the caption Point Grade Setup.
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Grading Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grade Patterns", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To grade the patterns, press the Grade button on the Grade Patterns screen.  Please be patient.  This may take a minute.  Wait for all patterns to become a nest.", sBodyText)
        AppendNumberedListItemHTML("Press Save. The image below shows the finished graded nest.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading Screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of coordinate grading
        sImageName = sImagePath & "learning\grd\CGRGrade.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Coordinate Grade Patterns")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of nested patterns
        sImageName = sImagePath & "learning\grd\CGRGradingDone.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Finished Graded Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject8
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject8(ByRef sBodyText As String)
        ' Writes Lesson 8: one numbered list for adding pattern labels and saving as a GRD file,
        ' followed by four screenshots in the order the steps use them, with dividers between
        ' them.
        InsertHelpH2("Lesson 8: Add Pattern Labels", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To add pattern labels once the patterns have been graded, choose Edit from the Grading screen.", sBodyText)
        AppendNumberedListItemHTML("Set the Body Type to Women and choose Cameo 100 from the Styles List.", sBodyText)
        AppendNumberedListItemHTML("Press the Edit button to go the Edit screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Pattern Labels from the Edit screen menu.", sBodyText)
        AppendNumberedListItemHTML("Type Cameo 100 in the first label box and Spring in the second label box.", sBodyText)
        AppendNumberedListItemHTML("Choose Add Size and Size Names Only.", sBodyText)
        AppendNumberedListItemHTML("Check the Add Pattern Name and Select All Patterns check boxes.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button and then Press Done.  The Pattern Labels will be added to the patterns", sBodyText)
        ' The save step names a specific menu entry; the last image shows that save screen.
        AppendNumberedListItemHTML("Click on the Save As menu and choose Save As Cameo File (GRD) to save the patterns.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading screen.", sBodyText)


        EndNumberedListRowHTML(sBodyText)

        'picture of edit screen
        sImageName = sImagePath & "learning\grd\EditPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Edit Patterns")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of label toolbar
        sImageName = sImagePath & "learning\grd\EditPatternsToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Labels")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of pattern labels screen
        sImageName = sImagePath & "learning\grd\PatternLabels.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Labels Screen")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of save patterns
        sImageName = sImagePath & "learning\grd\SavePatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject9
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject9(ByRef sBodyText As String)
        ' Writes Lesson 9, the first of the Point Grade lessons 9 to 12, which continue one
        ' session. The user sets up, attaches rules to the three points of the front hip curve one
        ' at a time, then grades it. The text has Rule #0 attached at the midpoint so that the arc
        ' grades incorrectly, which Lesson 10 then corrects.
        InsertHelpH2("Lesson 9: Grade Hip Curve - Point Grade Method", sBodyText)

        InsertHelpRow("With Point Grade, each line or arc is graded individually.  Grade rules may be developed on the fly or selected from a rule table.  Tools are available for changing the shape of the graded object, finding the X,Y coordinates of a point that was moved, and saving rules to a selected Grade Rule Table.", sBodyText)

        InsertHelpH3("Point Grade Setup", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose Grade Patterns on the Grading Home screen and choose Point for the grade method.", sBodyText)
        AppendNumberedListItemHTML("Set Women as the Body Type, choose Cameo_100 for the style, Misses Coordinate Table for the Grade Rule Table, and press Next.", sBodyText)
        AppendNumberedListItemHTML("The Point Grade screen will open with the selected style.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'add note
        InsertHelpNoteHTML("If you have already graded and saved the style, you will see a message box.  Choose NO to open the base patterns.", sBodyText)
        'picture of coordinate grade setup
        sImageName = sImagePath & "learning\grd\CGRGradeSetup.png"
        ' Same setup image as Lesson 7, captioned for Point Grade. The next image uses the same
        ' caption with a different file.
        PlaceArticleImageBelow(sBodyText, sImageName, "Point Grade Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of base patterns
        sImageName = sImagePath & "learning\grd\PointGradeBase.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Point Grade Setup")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Rule to First Point", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Each attach step is followed by a note for the case where the other end point is circled
        ' first. If the hip is circled first it takes Rule #4 and the waist takes Rule #3; the
        ' third-point step swaps them back.
        AppendNumberedListItemHTML("CLICK to select front hip curve and press the Start button.  The sideseam at hip point will be circled.", sBodyText)
        AppendNumberedListItemHTML("Select Rule #4, Front Sideseam at Hip, from the Rules drop down box.", sBodyText)
        AppendNumberedListItemHTML("Press the Attach button. The points will be attached and the mid point of the arc will be circled.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'add note
        InsertHelpNoteHTML("If the sideseam at waist point is circled first, select Rule #3, Front Sideseam at Waist.", sBodyText)
        'picture of choose rule 4
        sImageName = sImagePath & "learning\grd\PGR1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Rule to First Point")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Rule to Mid Point", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Rule #0 is chosen on purpose at the midpoint so the graded arc comes out wrong, giving
        ' Lessons 10 and 11 something to fix.
        AppendNumberedListItemHTML("Select Rule #0, No Change, from the drop down box.  This is the incorrect rule which will be changed later.", sBodyText)
        AppendNumberedListItemHTML("Press the Attach button.  The points will be attached and the sideseam at waist point will be circled.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of choose rule 0
        sImageName = sImagePath & "learning\grd\PGR2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Zero Tag to Arc Midpoint")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Attach Rule to Third Point", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Select Rule #3, Front Sideseam at Waist.", sBodyText)
        AppendNumberedListItemHTML("Press the Attach button.  The points will be attached and the Grade button will become enabled.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'add note
        InsertHelpNoteHTML("If the sideseam at hip point is circled, select Rule #4, Front Sideseam at Hip.", sBodyText)
        'picture of cicle waist point
        sImageName = sImagePath & "learning\grd\PGR3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Attach Rule to Third Point")

        'create HR divider
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grade Hip Curve", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The strong tag stresses that this result is wrong on purpose; the next lessons depend on
        ' the user seeing the faulty midpoint.
        AppendNumberedListItemHTML("Press Grade to grade the arc.  The arc will be graded <strong>incorrectly</strong> at the mid point of the hip curve.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture grade incorrectly
        sImageName = sImagePath & "learning\grd\PGR4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grade Hip Curve")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject10
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject10(ByRef sBodyText As String)
        ' Writes Lesson 10: one numbered list for reshaping the hip curve midpoint size by size
        ' with Move Point, then the toolbar image and the result image.
        InsertHelpH2("Lesson 10: Correct Hip Curve Shape", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To correct the shape of the hip curve, press the Zoom Window button on the toolbar and drag a window around the hip curve area.", sBodyText)
        AppendNumberedListItemHTML("Choose Move Point from the toolbar.", sBodyText)
        ' Size 6 is worked first and the remaining sizes repeat the same steps, leaving the base
        ' size 10 unchanged as the reference used in Lesson 11.
        AppendNumberedListItemHTML("CLICK on the hip curve for the Size 6 and SNAP to the mid point of the hip curve.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the right until it achieves the desired shape and CLICK to set the new mid point.", sBodyText)
        AppendNumberedListItemHTML("Repeat the steps above for each size in the graded nest (Fig. 6).", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of move on toolbar
        sImageName = sImagePath & "learning\grd\PGRToolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Point on Toolbar")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of mid point graded
        sImageName = sImagePath & "learning\grd\PGR5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Points to Reshape Hip Curve")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject11
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject11(ByRef sBodyText As String)
        ' Writes Lesson 11, where the midpoints moved in Lesson 10 are measured relative to base
        ' size 10 and saved as a new rule. It ends with a note rather than an image, and unlike
        ' the other lessons it adds no print-only divider.
        InsertHelpH2("Lesson 11: Find the New Coordinates", sBodyText)

        InsertHelpRow("The X/Y coordinates for the new mid points of the hip curve will be set in relation to the mid point of the base size.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Coordinates run from the base midpoint to the moved midpoint. For example, a size 6
        ' midpoint 1/4 in to the left of, and level with, the base midpoint gives X = −4 and Y = 0
        ' in 16ths.
        AppendNumberedListItemHTML("To find the X/Y coordinates for the Size 6, select the Size 6 from the Enter Target Size drop down box and press the Find button.", sBodyText)
        AppendNumberedListItemHTML("SNAP to the hip curve mid point on the Base Size 10.", sBodyText)
        AppendNumberedListItemHTML("SNAP to the mid point of the hip curve for the Size 6.  The X/Y coordinates for this point will fill the text boxes.", sBodyText)
        AppendNumberedListItemHTML("Repeat the steps above for each additional size in the graded nest.", sBodyText)
        AppendNumberedListItemHTML("Press the Add button on the toolbar and enter Front Mid Hip for the rule name (Fig. 6).", sBodyText)
        ' Update is the step that commits the new rule to the grade rule table; Add alone only
        ' names it.
        AppendNumberedListItemHTML("Press the Update button on the toolbar to save the new grade rule to the grade rule table.", sBodyText)
        AppendNumberedListItemHTML("Press the Zoom All button on the toolbar.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of find coordinates
        sImageName = sImagePath & "learning\grd\PGR6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add New Rule")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of new coordinates
        sImageName = sImagePath & "learning\grd\PGR7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "The New Rule")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'add note
        InsertHelpNoteHTML(" Your X/Y coordinates will be different from those shown here depending upon how you placed the mid points of each hip curve.", sBodyText)

    End Sub
    ''' <summary>
    ''' GRDProject12
    ''' </summary>
    ''' <param name="sBodyText"></param>
    Friend Sub GRDProject12(ByRef sBodyText As String)

        ' Writes Lesson 12: a numbered list that rotates the skirt back onto its grade reference
        ' line, grades the back sideseam with Rules #10 and #11, then rotates it back. Four images
        ' follow in the same order.
        InsertHelpH2("Lesson 12: Grade Reference Line", sBodyText)

        InsertHelpRow("When grading a pattern, a portion of the pattern may be graded with the center line of the pattern on the straight of grain while a different portion of the pattern may be graded with the Grade Reference Line as the straight of grain.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To rotate the skirt back, click to select the Grade Reference Line on the Skirt Back (line closest to back sideseam) and press the Set button.", sBodyText)
        AppendNumberedListItemHTML("Drag a selection window around the skirt back pattern to select it.", sBodyText)
        ' The clockwise turn here and the counterclockwise turn a few steps later must stay
        ' paired. Grading happens while the pattern is turned, so the reference line serves as the
        ' straight of grain, as the opening paragraph describes.
        AppendNumberedListItemHTML("Select to rotate CLOCKWISE and press the Rotate button.", sBodyText)
        AppendNumberedListItemHTML("CLICK to select the skirt back sideseam below the hip curve.", sBodyText)
        AppendNumberedListItemHTML("Press the Start button and the back sideseam at the hip will be circled.", sBodyText)
        AppendNumberedListItemHTML("Choose Rule #10, Back Side at Hip, from the drop down box and press the Attach button. The next point on the line will be circled.", sBodyText)
        AppendNumberedListItemHTML("Choose Rule #11, Back Side at Hem, from the drop down box and press the Attach button.  The Grade button will become enabled.", sBodyText)
        AppendNumberedListItemHTML("Press the Grade button to grade the line.", sBodyText)
        AppendNumberedListItemHTML("Click to select the grade reference line on the skirt back and press the Set button.", sBodyText)
        AppendNumberedListItemHTML("Drag a selection window around the skirt back to select it, choose to rotate COUNTERCLOCKWISE and press the Rotate button.", sBodyText)
        AppendNumberedListItemHTML("Continue grading the patterns, if desired.", sBodyText)
        AppendNumberedListItemHTML("Press Save when finished grading.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Grading Home screen.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'picture of rotate clockwise
        sImageName = sImagePath & "learning\grd\PGR8.png"
        ' The rotate-clockwise and rotate-counterclockwise images come first, matching the order
        ' of the two rotations in the steps.
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate CLOCKwise on Grade Reference Line")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of rotate counterclockwise
        sImageName = sImagePath & "learning\grd\PGR9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate COUNTERclockwise on Grade Reference Line")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of graded back sideseam
        sImageName = sImagePath & "learning\grd\PGR10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Graded Back Sideseam")
        'create HR divider
        InsertHelpImageDivider(sBodyText)

        'picture of finished graded patterns
        sImageName = sImagePath & "learning\grd\Cameo100Final.png"
        ' Cameo100Final.png is the last image of the tutorial. The closing divider follows only
        ' when printing.
        PlaceArticleImageBelow(sBodyText, sImageName, "The Finished Graded Patterns")

        If gbPrintDoc = True Then InsertHelpImageDivider(sBodyText)

    End Sub

End Module
