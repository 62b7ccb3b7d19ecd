''' <summary>
''' Builds the HTML body of one pattern-design help page from a topic name passed in as text.
''' GetPDSHelpItem first hands a few whole-page topics to outside routines and returns at once. For
''' every other name it writes a level-one heading, then appends that topic's rows, notes, bulleted
''' and numbered lists through the shared Insert/Append helpers, and ends by placing one image.
''' Images inside a topic are placed as soon as the code reaches them, while the last one is carried
''' in the local sImage and the module field sCaption until after the topic Select. Because sCaption
''' is shared by every call, the method clears it before doing anything else.
''' </summary>
Friend Module modPDSHelp

    ''' <summary>
    ''' Caption for the image that will be placed next. As a module field rather than a local, its
    ''' value outlives each call, so GetPDSHelpItem blanks it on entry. Every branch of the topic
    ''' Select writes it, or deliberately sets it blank, before the closing PlaceHelpImageBelow
    ''' reads it. A branch that places several images rewrites it between placements, because each
    ''' placement reads its current value.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Root folder for all help images. This ReadOnly initializer runs once, the first time the
    ''' module is used, so a later change to gsSystemPath is not picked up here. Each branch appends
    ''' a relative file name. For example, with gsSystemPath set to D:\App, the Align image resolves
    ''' to D:\App\Help\Images\PDS\Tools\align1.png. No separator is inserted before \Help, so a
    ''' gsSystemPath that already ends in a backslash would produce a doubled one.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span handed, as text, to every bulleted and numbered list row this file opens.
    ''' Because every list call reads this one field, changing the span of all lists here is a
    ''' single edit. Any list that needs a different span would have to pass its own value instead
    ''' of this field.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Fills sBodyText for the topic named by sHelpItem, which must equal one of the Case labels
    ''' under the project's string comparison, bracketed shortcut included. Several topics answer to
    ''' more than one label. The steps always run in the same order: clear the caption, try the
    ''' whole-page topics, write the heading, append the topic body, place the last image. Because
    ''' sBodyText is ByRef, any reassignment of it here, or by a helper that also takes it ByRef, is
    ''' seen by the caller.
    ''' </summary>
    Friend Sub GetPDSHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' Cleared first so that a caption left over from the previous call can never reach this
        ' page. The early-return topics in the first Select also leave with the field blank,
        ' because this line runs before they are dispatched.
        sCaption = ""
        ' Given no initial value. Every branch of the second Select, Case Else included, assigns
        ' it, so it holds a path by the time the closing PlaceHelpImageBelow runs. A new branch
        ' that skipped the assignment would pass Nothing to that call.
        Dim sImage As String

        'HELP ITEMS:  Pattern Design Home

        Select Case sHelpItem
            'Module Intro
            Case "Introduction"
                ' Whole-page topics. Each routine here receives sBodyText and builds the entire
                ' page, and Exit Sub then skips this method's heading and closing image, so
                ' neither is added for these names. A name handled in this Select never reaches
                ' the second one, so adding the same label below would have no effect.
                PDSBook.PDSIntro(sBodyText)
                Exit Sub

            'Layout
            Case "Navigation"
                ' Served by modPDS rather than PDSBook. The routing is otherwise the same: the
                ' routine gets the body text and the method returns before any heading is written.
                modPDS.PDSNavigation(sBodyText)
                Exit Sub

            'Concepts
            Case "Essential Concepts"
                ' Like the other early returns, this leaves sCaption blank and sImage unset.
                ' Nothing after Exit Sub runs, so the unset sImage is never used.
                PDSBook.PDSConcepts(sBodyText)
                Exit Sub

            'Home
            Case "Program Folders"
                PDSBook.PDSFolders(sBodyText)
                Exit Sub

            Case "Managing Objects"
                ' Managing Objects is routed away here, while the similarly named Object
                ' Management (OM) topic is built further down by the second Select. These are two
                ' separate pages, and editing one does not change the other.
                modPDS.PDSObjectMgt(sBodyText)
                Exit Sub

            'Tools
            Case "Creating Objects"
                ' The tool topics in this group are all whole-page routines in PDSBook. Moving one
                ' of them into the second Select would mean removing its label here, because this
                ' Select is checked first.
                PDSBook.PDSCreateObjects(sBodyText)
                Exit Sub

            Case "Editing Objects"
                PDSBook.PDSEditObjects(sBodyText)
                Exit Sub

            Case "Measuring Objects"
                PDSBook.PDSMeasureObjects(sBodyText)
                Exit Sub

            Case "Transforming Objects"
                PDSBook.PDSTransformObjects(sBodyText)
                Exit Sub

            Case "Designing Styles"
                PDSBook.PDSDesign(sBodyText)
                Exit Sub

            Case "Printing Patterns"
                ' The only whole-page routine here called without a module prefix; VB resolves the
                ' bare name among the members visible to this module. As with the others, its page
                ' gets no heading and no closing image from this method.
                PrintingPatterns(sBodyText)
                Exit Sub

        End Select

        ' Every topic that reaches this line gets its heading first, written from the exact text
        ' passed in. For alias labels such as Classes, the heading shows the alias rather than the
        ' longer label. This also runs for unknown names, so a Case Else page is still headed with
        ' the requested name, and an empty sHelpItem produces an empty heading followed by the
        ' Case Else prompt.
        InsertHelpH1(sHelpItem, sBodyText)

        'ptrn
        Select Case sHelpItem
            ' Topic bodies. Within a branch, the calls that take sBodyText run in the order
            ' written, and that order is the order of the page content. The branch's last
            ' sImage/sCaption pair is not placed inside the branch: the single call after End
            ' Select places it once every other call of the branch has run.
            Case "Pattern Design"
                InsertHelpRow("The Cameo Pattern Design module provides all of the tools you need to create and edit well-formed patterns.", sBodyText)

                ' Notes go through the HTML-note helper, so a note string may carry inline markup,
                ' as later notes here do with strong tags.
                InsertHelpNoteHTML("See the Cameo Help screen in the Pattern Design module for detailed instructions.", sBodyText)
                ' Worked path: sImagePath followed by PDS\PDSHome.png gives
                ' …\Help\Images\PDS\PDSHome.png. Every image in this file is built the same way
                ' from a path relative to the image root.
                sImage = sImagePath & "PDS\PDSHome.png"
                sCaption = "Pattern Design on the Cameo Home Screen"
                ' Placed immediately because this branch shows two images. The two variables are
                ' then reused for the second image, which is left for the closing call. If the
                ' reassignment below were moved above this call, the first image would be lost and
                ' the second would be placed twice.
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\PDSPatterns.png"
                sCaption = "Pattern Design Screen"

            ' Single-image topic: two rows and a note, then the image pair that the closing call
            ' will place.
            Case "Digital Flat Pattern"
                InsertHelpRow("If you are new to computerized pattern making, check out our textbook on Digital Flat Pattern at the link below.", sBodyText)

                ' Row text is passed on as raw HTML, so the strong tags render as bold. The
                ' typographic apostrophe and dash are literal characters in the string, not
                ' entities.
                InsertHelpRow("<strong>Digital Flat Pattern: The Apparel Designer’s Handbook</strong> provides clear, step-by-step instructions for creating patterns for a wide range of styles—including patterns for bodices, dresses, jackets, skirts, pants, sleeves, collars, and pockets. This book is appropriate for new students as well as design professionals who need to develop or enhance computerized flat pattern skills. ", sBodyText)

                InsertHelpNoteHTML("See the article - <strong>Digital Flat Pattern</strong> on the Articles tab.", sBodyText)

                sImage = sImagePath & "PDS\DFP.png"
                sCaption = "Digital Flat Pattern"


            ' Two labels share this page. Nothing in the body depends on which one matched; only
            ' the heading written earlier differs, showing Classes or Pattern Classes.
            Case "Pattern Classes", "Classes"
                InsertHelpRow("You can find several classes on pattern making using the Pattern Design module on the Help Screen Pattern Classes tab.", sBodyText)

                sImage = sImagePath & "learning\intro\HelpClasses.png"
                sCaption = "Pattern Making Classes"

            Case "Pattern Viewer (PV)", "Pattern Viewer"
                sCaption = sHelpItem

                ' All help wording lives in these literals. This module does no lookup, so a
                ' wording change is an edit to the string itself.
                InsertHelpRow("The Pattern Viewer provides a means for opening pattern files associated with style sheets in the Pattern Design module.  From Pattern Viewer, you can open client files created in Made to Fit and graded nests created in Grading.", sBodyText)

                ' Bulleted list: opened with the shared column span and closed by
                ' EndBulletListRowHTML before the next row or note. Each AppendBulletItemHTMLArrow
                ' between the two calls becomes one item. GetArrowColor is called again for every
                ' item, so each item gets whatever colour it returns at that moment.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Launch Pattern Design from the Cameo Home screen Pattern Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose New Design on the Pattern Design Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Pattern Viewer from the File menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Pattern Viewer screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the views to display and the pattern type.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "A list of available style sheets will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style from the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will appear in the preview window.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Open to open the pattern file in the Pattern Design drawing screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Added after the list is closed, so it becomes its own row beneath the nine steps
                ' rather than a list item.
                InsertHelpNoteHTML("Pattern files that are opened through Pattern Viewer will be renamed.  You cannot make changes to a pattern file that has been associated with a pattern sheet.", sBodyText)

                ' Three images. The first two are placed inside the branch in the order written,
                ' each read before the variables are overwritten, and the third, for client
                ' patterns, is left for the closing call. Adding a fourth image means placing the
                ' third here first.
                sImage = sImagePath & "PDS\PatternViewer.png"
                sCaption = "Pattern Design File Menu"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\PatternViewerGRD.png"
                sCaption = "Graded Patterns in Pattern Viewer"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\PatternViewerMTF.png"
                sCaption = "Client Patterns in Pattern Viewer"

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Tools Menu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case "Align (AL)"
                ' Here the image pair is set before any text. Its position in the branch does not
                ' matter, because nothing reads sImage or sCaption until the closing call. With
                ' sCaption copied from sHelpItem, the caption reads Align (AL).
                sImage = sImagePath & "PDS\Tools\align1.png"
                sCaption = sHelpItem

                InsertHelpRow("Align (AL) rotates a piece to meet another piece.  It can be used to create collars and facings and to check the shape of curves and other pattern parts that must match.", sBodyText)

                ' Numbered list: each AppendNumberedListItemHTML is one step, numbered by the
                ' order of the calls, so inserting a step renumbers every step after it. The True
                ' argument and the shared span are passed to every numbered list in this file.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                AppendNumberedListItemHTML("Select the objects to align and choose Align (AL) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first point on the selected objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second point on the selected objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first point on the target objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second point on the target objects.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

            Case "Align Horizontal (AH)"
                ' Same shape as Align: image pair first, one intro row, then a three-step numbered
                ' list. The caption again copies the label, giving Align Horizontal (AH).
                sImage = sImagePath & "PDS\Tools\alignh.png"
                sCaption = sHelpItem

                InsertHelpRow("Align Horizontal (AH) rotates objects to the horizontal axis.  Align Horizontal can be used to true patterns that have not been drafted or digitized on the horizontal axis.  ", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                AppendNumberedListItemHTML("Select the objects to align and choose Align Horizontal (AH) from the Measure menu or top toolbar.", sBodyText)
                AppendNumberedListItemHTML("SNAP to pivot point around which to rotate the objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pivot line.  The pivot line will now be exactly horizontal.", sBodyText)

                EndNumberedListRowHTML(sBodyText)


            Case "Align Vertical (AV)"
                ' Mirror of the horizontal branch. Only the image name, the intro sentence and the
                ' axis word in the steps differ, so a structural change to one of these two
                ' branches usually belongs in both.
                sImage = sImagePath & "PDS\Tools\alignv.png"
                sCaption = sHelpItem

                InsertHelpRow("Align Vertical (AV) rotates objects to the vertical axis.  Align Vertical can be used to true patterns that have not been drafted or digitized on the vertical axis.  ", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)

                AppendNumberedListItemHTML("Select the objects to align and choose Align Vertical (AV) from the Measure menu or top toolbar.", sBodyText)
                AppendNumberedListItemHTML("SNAP to pivot point around which to rotate the objects.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pivot line.  The pivot line will now be exactly vertical.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

            Case "Arc (AR)"
                ' A four-step list follows the intro row, and the caption copies the label, so it
                ' reads Arc (AR).
                sImage = sImagePath & "PDS\Tools\arcs.png"
                sCaption = sHelpItem

                InsertHelpRow("Arc (AR) creates a three point arc when the two end points and a point along the arc are specified.  This object is used to create armscye, neckline, waistline, and other precise curves.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Arc (AR) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the start point for the arc.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the end point of the arc.  A rubberbanding arc will appear to guide you in placing the mid point.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance for the arc mid point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Calculator (CA)"
                ' The longest list in this group: nine steps covering both converter directions in
                ' one sequence. Because the numbering does not restart, the
                ' radius-to-circumference steps appear as 7, 8 and 9.
                sImage = sImagePath & "PDS\Tools\calculator.png"
                sCaption = sHelpItem

                InsertHelpRow("Calculator provides basic calculator functions for adding, subtracting, multiplying, and dividing as well as calculating the circumference and radius of circles.  The circumference to radius converter can be used to determine the radius necessary to create circles for sleeves, skirts, and flounces with a specific circumference.  ", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To open the calculator, choose Calculator (CA) from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("For adding, subtracting, multiplying and dividing, use as you would any desktop calculator.", sBodyText)
                AppendNumberedListItemHTML("To calculate the radius of a circle when you know the finished circumference, enter the finished circumference on the Calculator key pad.", sBodyText)
                AppendNumberedListItemHTML("Choose to display the radius for a full circle, 1/4 circle, 1/2 circle, or 3/4 circle.", sBodyText)
                AppendNumberedListItemHTML("Press the Circ -> Rad button.", sBodyText)
                AppendNumberedListItemHTML("The radius for the circumference will be displayed.", sBodyText)
                AppendNumberedListItemHTML("To calculate the circumference of the circle when you know the radius, enter the radius on the Calculator key pad.", sBodyText)
                AppendNumberedListItemHTML("Press the Rad -> Circ button.", sBodyText)
                AppendNumberedListItemHTML("The circumference will be displayed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Calculate and Scale (CT)"
                ' The single image is captioned with the label. The note that follows the closed
                ' list becomes a separate row under the four steps.
                sImage = sImagePath & "PDS\Tools\calcscale.png"
                sCaption = sHelpItem

                InsertHelpRow("Calculate and Scale can be used to scale patterns digitized from photographs to their correct size.  The patterns to scale should contain a calibration square or line of known dimensions prior to taking the digital photograph of the patterns.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to scale and choose the Calculate and Scale command from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the length to scale from such as the measured length of one side of the calibration square or line after tracing the digital photographs.", sBodyText)
                AppendNumberedListItemHTML("Enter the length to scale to such as the original length of one side of the calibration square or the line.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to scale the objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Select one or more objects in the drawing and press the Plus signs next to the Scale From and Scale To boxes to enter those lengths.", sBodyText)

            Case "Change Object Settings (CH)", "Change Settings (CH)"
                ' Two labels. Because the caption copies sHelpItem, the image caption depends on
                ' which label matched: Change Settings (CH) or Change Object Settings (CH). This
                ' branch has no intro row; its list follows the heading directly.
                sImage = sImagePath & "PDS\Tools\change.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To change the color, style, or width of existing objects, select the desired objects to change and choose Change Object Properties (CH) from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("Check the box next to each property that you wish to change to enable it.", sBodyText)
                AppendNumberedListItemHTML("Make the desired changes and press Apply.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Clicking"
                ' The Clicking and Snapping branches open with the same row, word for word, so a
                ' wording change here must also be made in Snapping.
                InsertHelpRow("There is one concept essential to the successful use of the Pattern Design:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Clicking is indicated when the program needs input but finding an exact point is not critical.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To CLICK, Press down on the LEFT mouse button and then, without dragging the mouse, let up the LEFT mouse button.  ", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Both click/snap images are reused by the Snapping branch. This one is captioned
                ' for the left button and placed now; the second keeps its caption here, while
                ' Snapping passes that same image with an empty caption.
                sImage = sImagePath & "PDS\Tools\clicksnap2.png"
                sCaption = "CLICK with LEFT mouse button"
                PlaceHelpImageBelow(sImage, sCaption)


                sImage = sImagePath & "PDS\Tools\clicksnap.png"
                sCaption = "Click on the Command Line"

            Case "Circle (CI)"
                sImage = sImagePath & "PDS\Tools\circles.png"
                sCaption = sHelpItem

                InsertHelpRow("Circle (CI) draws circles based on a center point and radius.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Circle (CI) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the center point for the circle. A rubberbanding circle representing the circumference of the circle moves with the cursor. ", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the second point as the radius of the circle.", sBodyText)
                AppendNumberedListItemHTML("Use Direct Distance Entry by typing the radius on the command line and pressing the Enter key.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Command Line"
                ' Only a bulleted list follows. Its third item repeats the last bullet of Snapping
                ' word for word.
                sImage = sImagePath & "PDS\Tools\cmdline.png"
                sCaption = sHelpItem

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once a command has been selected, instructions for using the command appear on the Command Line below the top toolbar. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Command Line will guide you through using all of the Pattern Design commands. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Construction Pts (CP)"
                ' The doubled quotes inside the literal become ordinary quote marks in the output,
                ' so the page shows the letter x in quotes. The first three bullets below are
                ' repeated word for word in Point Types.
                InsertHelpRow("Construction points appear as a tiny ""x"" on each object and do not print.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or the location of the object on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc; the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction Points can be turned on or off in drawings to aid in locating points for snapping and moving.  This utility is an on / off toggle.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are UNGROUPED, the tiny Xs will define each object (line, arc, etc.) will be visible.  When construction points are off and objects are UNGROUPED, the tiny Xs will not be visible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "When construction points are on and objects are GROUPED, an asterisk will appear in the center of each grouped object.  When construction points are off and objects are GROUPED the askterisk will not be visible.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Zoom in to view the constuction points to determine if the boundary of a pattern is closed. ", sBodyText)

                ' Three images. The first two are placed at once, and the grouped view is left for
                ' the closing call. This same construction-point image is placed again inside
                ' Point Types.
                sImage = sImagePath & "PDS\Tools\constructionpoints.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\cponoff.png"
                sCaption = "Construction Points On / Objects Ungrouped"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\cpgroupedonoff.png"
                sCaption = "Constructions Points On / Objects Grouped"

            Case "Continuous Curve (CC)"
                ' Four lines, image pair first, then a three-step list and two notes. Each note is
                ' added as its own row after the list has been closed.
                sImage = sImagePath & "PDS\Tools\curves.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Curve (CV) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK to place the desired points of the curve.", sBodyText)
                AppendNumberedListItemHTML("Press ESC to end the Curve tool.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("The Continuous Curve (CC) tool SHOULD NOT be used to draw curves for patterns.  Use the Arc (AR) tool for patterns.  Continuous Curves (CV) CANNOT be graded or altered in Made to Fit. Continuous Curves (CV) should only be used in creating technical drawings and illustrations.", sBodyText)

                InsertHelpNoteHTML("Intersect (IN), Offset (OF) and other tools WILL NOT work with Continuous Curves (CV).", sBodyText)


            Case "Continuous Line (CL)"
                ' Five-step list. Its last step ends the tool with Escape, as in the Curve
                ' branches.
                sImage = sImagePath & "PDS\Tools\continuousline.png"
                sCaption = sHelpItem

                InsertHelpRow("Continuous Line (CL) draws multiple line segments which each click or snap of the mouse button.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Continuous Line (CL) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first point.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP or ENTER a direct distance to place the second point.", sBodyText)
                AppendNumberedListItemHTML("Continue placing points to create multiple line segments.", sBodyText)
                AppendNumberedListItemHTML("Press the Escape key when finished.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Copy Objects (CO)"
                ' One intro row and a four-step list. The image pair set at the top is placed by
                ' the closing call after the list.
                sImage = sImagePath & "PDS\Tools\copy.png"
                sCaption = sHelpItem

                InsertHelpRow("Copy Objects (CO) makes an exact duplicate of the selected objects.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects to copy and choose the Copy Objects (CO) command from the Transform menu.  The Copy Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the number of copies and press Apply.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the starting point for the offset of each copy.  The distance and angle from this point to the next point will be used as the offset distance and direction for each new copy relative to the previous.  Neither point has to actually be on or even near the objects being copied.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the ending point for the offset of the copies.  Hold the Control key down to place them exactly horizontal or exactly vertical.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Copy Radial (RC)"
                ' Five-step list, caption copied from the label.
                sImage = sImagePath & "PDS\Tools\radialcopy.png"
                sCaption = sHelpItem

                InsertHelpRow("Copy Radial (RC) creates one or more copies of selected objects radiating around a center point.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects to copy.", sBodyText)
                AppendNumberedListItemHTML("Choose Copy Radial (RC) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the Span Angle for the copies in degrees.", sBodyText)
                AppendNumberedListItemHTML("Enter the total number of copies desired including the original.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the copies.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Curve (CV)"
                ' The two notes follow the closed list directly, each as a separate row, matching
                ' the pair of notes in Continuous Curve (CC).
                sImage = sImagePath & "PDS\Tools\curve.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Curve from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first point of the Curve.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse and CLICK to place the second point of the Curve.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse to shape the Curve as desired and CLICK to complete the Curve.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                InsertHelpNoteHTML("Curves SHOULD NOT be used to draw curves for patterns.  Use the Arc (AR) tool for patterns.  Curves CANNOT be graded or altered in Made to Fit.  The Curve should only be used in creating technical drawings and illustrations.", sBodyText)
                InsertHelpNoteHTML("Intersect (IN), Offset (OF) and other tools WILL NOT work with Curves.", sBodyText)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'File Menu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case "Cut File (FT)", "Save To Cut File (FT)"


                ' Two labels. Text comes first and the images are set afterwards. The first image
                ' is placed once its caption is set, and the second is left for the closing call
                ' with its own caption.
                InsertHelpRow("Cameo can save patterns To an AutoCAD-formatted DXF file that can be read by many automatic cutters.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Open the pattern file To cut.", sBodyText)
                AppendNumberedListItemHTML("Choose Save To Cut File (FT) from the Pattern Design File menu.", sBodyText)
                AppendNumberedListItemHTML("Select the Object types To cut And plot.", sBodyText)
                AppendNumberedListItemHTML("Press Apply.", sBodyText)
                AppendNumberedListItemHTML("The cut file will be savd To  C:\Cameo 7.0\Patterns\CutFiles\ folder.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Menus\cutfilemenu.png"
                sCaption = "Save to Cut File"

                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\cutfile.png"
                sCaption = "Select Cut File Objects"


            Case "Dart Transfer (DT)"
                ' Eleven steps in one list. Both images take the label as caption, so the first is
                ' placed before sImage is switched to the second file.
                InsertHelpRow("Dart Transfer (DT) is used to rotate darts to create new styles.  A point for transferring the dart may be placed on the line or arc with Locate Points (LP) prior to beginning the Dart Transfer process.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Determine the point on the line or arc for the new dart opening.  Use Locate Point, if necessary.", sBodyText)
                AppendNumberedListItemHTML("Choose Dart Transfer (DT) from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point for the new dart opening.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point with the right mouse button.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of one dart leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the other dart leg.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to be rotated to form the new dart and press Ok.", sBodyText)
                AppendNumberedListItemHTML("Enter the percentage of the dart angle to rotate from 1 to 100%.", sBodyText)
                AppendNumberedListItemHTML("Specify whether selected objects should be rotated clockwise or counterclockwise to close the dart.", sBodyText)
                AppendNumberedListItemHTML("Press Apply.  The new dart will be automatically created.", sBodyText)
                AppendNumberedListItemHTML("To complete the new dart, choose Line (LI), snap to the dart point, and then snap to the new dart end.  Select and delete the original dart legs if no longer needed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\DartTransfer1.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\DartTransfer2.png"
                sCaption = sHelpItem

            Case "Delete Invalid Objects (DI)"
                ' The size limit and the zero-length case appear here only as help text; this
                ' module neither checks nor computes them.
                InsertHelpRow("Sometimes in the course of editing patterns, an invalid object (one that is smaller than 0.15 inches) is created.  If you start a line or an arc and SNAP to the same first and second point, a zero-length object can be placed.  Invalid objects can cause your files to zoom incorrectly and will cause errors in the Made to Fit and Grading processes.  ", sBodyText)

                InsertHelpRow("If your patterns zoom to a tiny magnification in the lower left corner of the Pattern Design screen, you likely have one or more invalid objects.  These objects may appear as stray constructions points somewhere on your screen.  Invalid objects can also be found in the patterns.", sBodyText)

                InsertHelpRow("To remove these objects, choose Delete Invalid Objects on the Objects menu.  It is also a good practice to Delete Invalid Objects prior to grouping patterns and saving your files.  ", sBodyText)

                sImage = sImagePath & "PDS\Menus\deleteinvalid.png"
                sCaption = "Delete Invalid Objects"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\deleteinvalid1.png"
                sCaption = "Delete Invalid Objects"

            Case "Direct Distance Entry"
                ' The intro row ends with a colon because the numbered list that follows continues
                ' it.
                InsertHelpRow("Direct distance entry allows you to draw, edit, and move objects to exact dimensions or locations.  To draw a line of a specific length using direct distance entry:", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Line (LI) from the Create menu and CLICK or SNAP to place the first point.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse in the direction to draw the line.", sBodyText)
                AppendNumberedListItemHTML("On the keyboard, type the desired length of the line and press the ENTER key.  The length entered will appear on the command line and the line will be drawn the specified length.", sBodyText)
                AppendNumberedListItemHTML("Direct distance entry will work the same way for moving objects specific distances.", sBodyText)
                AppendNumberedListItemHTML("Watch the Command Line for direct distance entry prompts in other tools.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Direct Distance Entry can be used with tools that do not display prompts on the Command Line such as Move Objects.", sBodyText)

                ' Two images with fixed captions. The first is placed at once, and the keyboard
                ' image is left for the closing call.
                sImage = sImagePath & "PDS\Tools\directdistance1.png"
                sCaption = "Direct Distance on the Command Line"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\directdistance2.png"
                sCaption = "Type distance on the keyboard"

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Edit Menu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case "Erase Objects (ER)"
                ' The caption is a fixed string rather than sHelpItem, so it drops the shortcut in
                ' brackets.
                sImage = sImagePath & "PDS\Menus\erase.png"
                sCaption = "Erase Objects"

                InsertHelpRow("Erase objects removes selected objects from the drawing.", sBodyText)

                InsertHelpRow("Choose Undo (Ctrl-Z) to restore erased objects.", sBodyText)

                ' The note follows two plain rows. This branch has no list, so the page is three
                ' rows and the closing image.
                InsertHelpNoteHTML("Once the drawing has been saved, erased objects CANNOT be recovered.", sBodyText)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Design Menu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case "Flip Horizontal (FH)"
                ' Flip Horizontal and Flip Vertical have the same structure: image pair, one row,
                ' two-step list. Only the axis wording and image name differ.
                sImage = sImagePath & "PDS\Tools\fliph.png"
                sCaption = sHelpItem

                InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects right side up or upside down around a horizontal axis.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
                AppendNumberedListItemHTML("Choose Flip Horizontal (FH) from the Transform menu.  The objects will be flipped up side down or right side up around horizontal axis.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Flip Vertical (FV)"
                sImage = sImagePath & "PDS\Tools\flipv.png"
                sCaption = sHelpItem

                InsertHelpRow("Flip Vertical (FV) changes the orientation of objects from left to right or right to left around a vertical axis.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be flipped.  ", sBodyText)
                AppendNumberedListItemHTML("Choose Flip Vertical (FV) from the Transform menu.  The objects will be flipped left to right or right to left around a vertical axis.", sBodyText)
                EndNumberedListRowHTML(sBodyText)


            Case "Fold Out (FO)"
                sImage = sImagePath & "PDS\Tools\foldout.png"
                sCaption = sHelpItem

                ' The note sits between the intro row and the list, so it shows before the steps
                ' rather than after them.
                InsertHelpRow("Fold Out (FD) provides a tool for creating hem allowances when the seams taper to the hemline.", sBodyText)

                InsertHelpNoteHTML("The Fold Out tool should be used prior to adding seam allowances.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Fold Out (FD) tool from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK to select the hemline.", sBodyText)
                AppendNumberedListItemHTML("CLICK to select the first adjoining leg.", sBodyText)
                AppendNumberedListItemHTML("CLICK to select the second adjoining leg.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance for the hem allowance offset.", sBodyText)
                AppendNumberedListItemHTML("Select to fold up, down, right, or left.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                'Utility Menu
            Case "Grid"
                ' The last two steps carry strong tags to bold the related command names. The list
                ' helper receives them as raw HTML.
                sImage = sImagePath & "PDS\Tools\grid.png"
                sCaption = sHelpItem

                InsertHelpRow("To display or change the size of the grid, choose Grid Settings (GR) from the Utilities menu.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Enter the desired number of rows and columns for the grid.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired height and width of each grid cell.", sBodyText)
                AppendNumberedListItemHTML("Select the desired grid color.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to create the new grid.", sBodyText)
                AppendNumberedListItemHTML("Use Grid Settings to add and delete rows and columns from the grid or to change color.", sBodyText)
                AppendNumberedListItemHTML("To toggle the display of the grid, choose <strong>View Grid (GV)</strong> from the Utilities menu.", sBodyText)
                AppendNumberedListItemHTML("To delete the grid, choose <strong>Delete Grid (GD)</strong> from the Utilities menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Group (Ctrl G)"
                ' This image is shared with Ungroup (Ctrl U), so replacing the file changes both
                ' pages.
                sImage = sImagePath & "PDS\Tools\groupobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("Group Objects (CTRL G) ""blocks"" groups of objects so they act as one object. Group Objects also prepares patterns so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be grouped.", sBodyText)
                AppendNumberedListItemHTML("Choose Group Objects (CTRL G) from the Objects menu. ", sBodyText)
                AppendNumberedListItemHTML("The selected objects will be grouped and can be moved around on the screen as one unit.", sBodyText)
                AppendNumberedListItemHTML("The construction points will disappear when the pattern has been grouped successfully.", sBodyText)
                AppendNumberedListItemHTML("Grouped objects cannot be edited into other shapes. Objects must be ungrouped before they can be edited.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                'Tools
            Case "Intersect (IN)"
                ' Intro row, four-step list, then a note after the list is closed.
                sImage = sImagePath & "PDS\Tools\intersect.png"
                sCaption = sHelpItem

                InsertHelpRow("Intersect (IN) lengthens or shortens objects to meet other objects.  The Intersect (IN) command only functions on lines and arcs.  Intersect is useful for cleaning up areas of the pattern where lines cross but are supposed to end in a point or a T-shaped intersection.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Intersect (IN) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to be trimmed or extended.   CLICK directly on the object and not on a construction point.  The side of the object clicked will be the side of the object retained after Intersect.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to trim or extend to. ", sBodyText)
                AppendNumberedListItemHTML("The first object will be trimmed or extended to the second object.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Intersect DOES NOT function with the Continuous Curve or Curve objects.", sBodyText)

            Case "Keys"
                ' Unlike most branches, this one opens with a level-two heading and is split into
                ' three sections, each made of a heading, a bulleted list and an image.
                ' InsertHelpImageDivider separates the sections. The keyboard and Control-key
                ' images are placed inline, and the Shift-key image is left for the closing call.
                InsertHelpH2("Special Keys", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Each bullet opens with a strong tag naming the key, passed through as raw HTML.
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>SPACE BAR:</strong>  To speed the editing process, press the SPACE BAR to repeat the last command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ESCAPE:</strong>  Press the ESCAPE key to indicate completion of a task or to abort a command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>DELETE:</strong>  Select objects to be erased and press the DELETE key OR choose Delete from the Select menu or Touch Mode toolbar to remove selected objects from the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>ALT:</strong>  Hold the ALT key down and click and drag with the left mouse button to PAN the screen.  Press Escape to end Pan.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<strong>CONTROL:</strong>  Hold the Control key down to draw a perfectly straight line.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\keyboard.png"
                sCaption = "Special Keys"
                PlaceHelpImageBelow(sImage, sCaption)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Control Key
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                InsertHelpImageDivider(sBodyText)
                InsertHelpH2("Control (CTRL) Key", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' These three bullets match the Ortho Mode list word for word, and the third also
                ' appears in Trap Angle, so edits must be repeated in those branches.
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' Placed now, before the next divider, so the image stays inside the Control-key
                ' section. The same file is reused by Ortho Mode and Trap Angle.
                sImage = sImagePath & "PDS\Tools\controlkey.png"
                sCaption = "Control Key"
                PlaceHelpImageBelow(sImage, sCaption)

                InsertHelpImageDivider(sBodyText)

                InsertHelpH2("Shift Key", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The SHIFT key is used to build selection sets. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                ' The doubled quotes make the attribute reach the HTML as class="txt-dkred
                ' txt-lg". The same span is repeated in the Select - Shift Key branch.
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects <strong>MUST BE SELECTED</strong> before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\shiftkey.png"
                sCaption = "Shift Key"



                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Create Menu
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case "Line (LI)"
                ' Image pair, then a three-step list with no intro row.
                sImage = sImagePath & "PDS\Tools\lines.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Line (LI) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first point.  A rubberbanding line will appear.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance for the second point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Locate Mid Point (LM)"
                ' Image pair, intro row, and a two-step list. The second step also describes the
                ' result.
                sImage = sImagePath & "PDS\Tools\locatemidpoint.png"
                sCaption = sHelpItem


                InsertHelpRow("Locate Mid Point (LM) places a point at the mid point of a selected line or arc.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the object on which to locate the point.", sBodyText)
                AppendNumberedListItemHTML("Choose the Locate Mid Point (LM) command from the Tools menu. A point will be placed at the mid point of the line or arc.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Locate Points (LP)"
                ' Intro row and a five-step list. The last two steps are alternatives, not a
                ' sequence, but they are still numbered in call order.
                sImage = sImagePath & "PDS\Tools\locate.png"
                sCaption = sHelpItem

                InsertHelpRow("Locate Points (LP) allows precise placement of a point on a line or arc.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the object on which to locate the point and choose Locate Points (LP) from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the object to measure from. The Locate Points box will appear.", sBodyText)
                AppendNumberedListItemHTML("Choose to locate a single point or multiple points in the Locate Points box.", sBodyText)
                AppendNumberedListItemHTML("If placing a single point, enter the distance for placement of the point. ", sBodyText)
                AppendNumberedListItemHTML("If placing multiple points, select Multiple Points, enter the desired number of points and press the Apply button.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Match Object (MO)"
                ' Five-step list. The last step names the command that undoes what this topic sets
                ' up, matching the Reset Object Defaults (RF) branch.
                sImage = sImagePath & "PDS\Tools\matchobject.png"
                sCaption = sHelpItem

                InsertHelpRow("Match Object (MO) changes the current object properties for type, color, width, and style to match the properties of the selected object.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select an object in the drawing with the desired properties.", sBodyText)
                AppendNumberedListItemHTML("Choose Match Object (MO) from the Objects menu, the top toolbar, or type MO.", sBodyText)
                AppendNumberedListItemHTML("The object property settings in the Status bar at the bottom of the screen will change to match those properties of the selected objects.", sBodyText)
                AppendNumberedListItemHTML("Add any desired objects.", sBodyText)
                AppendNumberedListItemHTML("Choose Reset Object Defaults (RF) from the Objects menu to reset properties for type, color, style, and width back to their default setttings.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Measure"
                ' The only level-three heading in this file is written here, via InsertHelpH3. It
                ' sits between the intro row and the bulleted list.
                InsertHelpRow("The Pattern Design provides four methods for measuring objects: the Command Line, Measure Distance (MS), Measure Angle (MA), and Tape Measure (TM). ", sBodyText)

                InsertHelpH3("The Command Line is the fastest way to measure.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more objects by CLICKING on them or dragging a selection window around them.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the Shift key down to select multiple objects.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The lengths of all of the selected objects will be displayed on the command line.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\measure1.png"
                sCaption = sHelpItem

            Case "Measure Angle (MA)"
                ' Five-step list, caption copied from the label. The blank line before the closing
                ' call has no effect on output.
                sImage = sImagePath & "PDS\Tools\measure2.png"
                sCaption = sHelpItem

                InsertHelpRow("Measure Angle (MA) determines the angle between two lines and reports the result.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Measure Angle from the Measure menu, the side toolbar, or type MA.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the vertex of the angle (point where two lines intersect or meet at a point; often the point of a dart.)  A rubberbanding line connects the starting point to the current cursor location.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first end point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the second end point.", sBodyText)
                AppendNumberedListItemHTML("The angle is displayed in degrees on the Measure Angle docker.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

            Case "Measure Distance (MS)"
                ' A two-step list with no intro row; the image pair is placed by the closing call.
                sImage = sImagePath & "PDS\Tools\measure4.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Measure Distance (MS).", sBodyText)
                AppendNumberedListItemHTML("SNAP to each point to measure.", sBodyText)
                EndNumberedListRowHTML(sBodyText)


            Case "Measure XY (MX)"
                ' Intro row and a four-step list; the image caption reads Measure XY (MX).
                sImage = sImagePath & "PDS\Tools\measurexy.png"
                sCaption = sHelpItem

                InsertHelpRow("Measure  X/Y measures the distance between two points and reports that distance as the X (horizontal) distance and Y (vertical) distance.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Measure X/Y from the Measure menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first point and SNAP to the second point.", sBodyText)
                AppendNumberedListItemHTML("The X and Y distances will be displayed on the Measure X/Y docker.", sBodyText)
                AppendNumberedListItemHTML("When finished, close the Measure X/Y box.", sBodyText)
                EndNumberedListRowHTML(sBodyText)


            Case "Mirror (MI)"
                ' The note is added before the list here, so the warning about the mirror line
                ' appears ahead of the steps.
                sImage = sImagePath & "PDS\Tools\mirror.png"
                sCaption = sHelpItem

                InsertHelpRow("Mirror (MI) creates a mirror image copy of selected objects. The original selection is retained. Use the Mirror command to save time in drawing symmetrical objects (a pocket, a bodice back, etc.). Simply draw one side of the object, then make a mirror copy to create the other side.", sBodyText)

                InsertHelpNoteHTML("If a mirror line is not already in the desired location, place a line about which to mirror the objects. The mirror line will be deleted upon finishing the tool.", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to be mirrored.", sBodyText)
                AppendNumberedListItemHTML("Choose the Mirror (MI) command.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the mirror line. The selection will be ""mirrored"" about the line and the mirror line will be deleted. The mirrored image will be the same distance away from the mirror line as the original objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Mitre (MT)"
                ' Intro row and a five-step list. The two distance steps come before the two
                ' clicks, in the order the tool asks for them.
                sImage = sImagePath & "PDS\Tools\mitre.png"
                sCaption = sHelpItem

                InsertHelpRow("Mitre (MT) is used to soften a sharp corner with a straight-line bevel. ", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Mitre (MT) command from the Design menu.  The Mitre box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance the first line will be changed.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance the second line will be changed and click Apply.", sBodyText)
                AppendNumberedListItemHTML("CLICK the first line to mitre.", sBodyText)
                AppendNumberedListItemHTML("CLICK the second line to mitre.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Move Dart Point (MD)"
                ' Six-step list. The intro row cites True Dart, whose branch carries the matching
                ' note.
                sImage = sImagePath & "PDS\Tools\movedartpoint.png"
                sCaption = sHelpItem

                InsertHelpRow("Move Dart Point (MD) relocates the dart end point away from the apex of the bust point . This changes a working dart into a design dart. Dart ends must be closed before using Move Dart Point. (See True Dart.)", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Dart Point (MD) command.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the center line of the dart to change.", sBodyText)
                AppendNumberedListItemHTML("CLICK on one dart leg.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the other dart leg. ", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point. The Move Dart Point box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance to move the dart point away from the original point and press Apply.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Move Objects"
                ' No intro row; a five-step list, then the image placed by the closing call.
                sImage = sImagePath & "PDS\Tools\moveobjects.png"
                sCaption = sHelpItem

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To move objects, select the objects to move.", sBodyText)
                AppendNumberedListItemHTML("The cursor style will change to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to a point on any of the objects.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse in the direction to move the selected objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to move the objects.", sBodyText)

                EndNumberedListRowHTML(sBodyText)

            Case "Move Point (MP)"
                ' Two procedures, each under its own level-two heading with its own list, followed
                ' by an image. A divider separates them, and the second image is left for the
                ' closing call. The third step of the second list refers to step 2, its second
                ' Append call, so reordering those items would break the reference.
                InsertHelpRow("Move Point (MP) moves a point on an object to a new location changing the size or shape of the objects that are defined by that point.", sBodyText)

                InsertHelpH2("To move one point on one object:", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Point (MP) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object containing the point to be moved.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point to be moved.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP or ENTER a distance to set the point in the new location.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\moveonepoint.png"
                sCaption = "Move ONE point on ONE object"
                PlaceHelpImageBelow(sImage, sCaption)

                InsertHelpImageDivider(sBodyText)

                InsertHelpH2("To move a point shared by two or more objects:", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Move Point (MP) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point shared by two or more objects to be moved.", sBodyText)
                AppendNumberedListItemHTML("After the points are selected, all objects with points at the location defined in step 2 will drag with the cursor to provide a dynamic preview of the objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to set the points in a new location. The point is moved to the new location and the size and/or shape of the selected objects are changed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\movemultiplepoints.png"
                sCaption = "Move SHARED points"

            Case "Name and Group (NG)"
                ' Intro row and a six-step list, caption copied from the label.
                sImage = sImagePath & "PDS\Tools\namegroup.png"
                sCaption = sHelpItem

                InsertHelpRow("Name and Group (NG)  provides the ability to group a pattern, name it, and associate it with a size range and size.  Named patterns can be added to existing graded nests created in the Cameo Grading module.  Size ranges created in the Grading module will be available in the Size Range drop down box.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to group and choose the Name and Group (NG) command from the Objects menu or top toolbar.", sBodyText)
                AppendNumberedListItemHTML("SNAP to a construction point on one of the objects.", sBodyText)
                AppendNumberedListItemHTML("Enter the name for the pattern.", sBodyText)
                AppendNumberedListItemHTML("Select the body type - women, men, or children.", sBodyText)
                AppendNumberedListItemHTML("Select the size range.", sBodyText)
                AppendNumberedListItemHTML("Select the size in the range and press Apply.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "New (FN)"
                ' A single-row topic: the image pair was set first and is placed by the closing
                ' call after the row.
                sImage = sImagePath & "PDS\Menus\newfile.png"
                sCaption = sHelpItem

                InsertHelpRow("New (FN) clears the drawing screen.  This command CANNOT be undone.", sBodyText)


            Case "Notches (NT)"
                ' Eleven steps. The sixth refers back to step 3, the third Append call (the snap
                ' to the end point), so that order must be kept.
                sImage = sImagePath & "PDS\Tools\notches.png"
                sCaption = sHelpItem

                InsertHelpRow("Notches (NT) provides a quick method for adding notches to lines and arcs on patterns.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the object on which to place the notch.  You can select more than one object (e.g. hip curve and sideseam) and enter a distance longer than the first object selected to place the notch on the second object.", sBodyText)
                AppendNumberedListItemHTML("Choose the Notches (NT) command from the Symbols menu or top toolbar.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end point from which to measure the distance.  The Notches box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the notch type.", sBodyText)
                AppendNumberedListItemHTML("Enter the depth and width (if applicable) for the notch.", sBodyText)
                AppendNumberedListItemHTML("Enter the distance to place the notch from the point specified in step 3.  You can enter a distance of 0 to place the notch at the snap point.", sBodyText)
                AppendNumberedListItemHTML("Select the number of copies from 1 to 4.", sBodyText)
                AppendNumberedListItemHTML("Select the desired color for the notches.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
                AppendNumberedListItemHTML("If necessary, select the notch and press the Flip Notch button to rotate the notch 180 degrees.", sBodyText)
                AppendNumberedListItemHTML("Press Done when finished.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Object Information (OI)"
                sImage = sImagePath & "PDS\Tools\objectinformation.png"
                sCaption = sHelpItem

                InsertHelpRow("Object Information (OI) provides a detailed description of each selected object including type, location in the drawing, and length.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects.", sBodyText)
                AppendNumberedListItemHTML("Choose the Object Information (OI) command from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("The Object Information box will appear.", sBodyText)
                AppendNumberedListItemHTML("Press Done when finished.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Object Management (OM)"
                ' Three rows and then fourteen bullets, one per object type. The Select Objects by
                ' Type and Selection Filter branches list the same type names in their own
                ' strings, so a new type must be added to all three.
                sImage = sImagePath & "PDS\Tools\objectmanager.png"
                sCaption = sHelpItem

                InsertHelpRow("The Pattern Design module is designed around a system of object types.  These object types will organize your pattern shapes into meaningful parts that can be hidden and displayed as desired.  You can also select, print, and erase objects by type.    Designation of object types will be required for tools in other Cameo modules to function.", sBodyText)

                InsertHelpRow("If you will be creating pattern files for Cameo's Grading, Made to Fit, Marker Layout, you must follow this object management scheme.   The Change Object Properties (CH) command under the Objects menu can be used at any time to change the type designation of an object.", sBodyText)

                InsertHelpRow("The following object types are in Pattern Design: ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Sew Lines:  Internal lines that indicate the pattern stitching lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Cut Lines:  Outside edges or boundary of a pattern used as a guide for cutting out the pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Internal Lines:  Objects that are part of the pattern but not part of the boundary typically used for pattern marking purposes.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Cut Outs:  Objects that are not part of the pattern boundary which are cut.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Drill Holes:  Circles used to indicate a hole that is punched in the fabric; often used for pocket placement or button markings.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Dart Legs:  Objects that form a dart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grainline:  Line used to define the horizontal axis of a pattern during marker layout; this line is usually placed parallel to the fabric selvages.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Grade Lines:  Line that defines an alternate grainline about which to grade a pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Stripe Lines:  Line used for alignment of patterns on striped fabric during marker layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Plaid Lines:  Line used for alignment of patterns to a plaid fabric during marker layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Mirror Lines:  Line that is used to divide two symmetrical parts of the same pattern.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Fold Lines:  Line that designates a pattern to be cut on the fold of the fabric.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Notches:  Notches are shapes used to mark a location on a pattern that matches to a location on another pattern; Pattern Design provides notch shapes - Slit, T, U, and V.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Symbols:  User created  and installed symbols including buttonhole markings, grainlines, etc.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Select Objects (BF)"
                ' The doubled quotes produce class="txt-dkblue" in the output. The next branch
                ' uses the same styling for its type list.
                InsertHelpRow("Select Objects selects all objects of a specified kind.  Objects include <span class=""txt-dkblue""><strong>arcs, circles, lines, points, symbols, and text</strong></span>.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Select Objects (BF) from the Select menu.", sBodyText)
                AppendNumberedListItemHTML("Select the kind of objects to match.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button and all objects matching the selected kind will be selected.", sBodyText)
                AppendNumberedListItemHTML("Press the Reset button to clear the selections.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\selectobjects.png"
                sCaption = "Select Objects"

            Case "Select Objects by Type (TF)"
                ' Two rows, the second carrying the styled type list, then the steps. The image is
                ' set after the list and placed by the closing call.
                InsertHelpRow("Select Objects by Type selects all objects of a specified type.", sBodyText)

                InsertHelpRow("Object types include <span class=""txt-dkblue""><strong>sew lines, cut lines, internal lines, cut outs, drill holes, dart legs, grain lines, stripe lines, plaid lines, grade lines, notches, mirror lines, and fold lines</strong></span>.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Select Objects by Type (TF) from the Select menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Check the boxes next to the types of objects to select and press Apply.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button and all objects matching the selected object types will be selected.", sBodyText)
                AppendNumberedListItemHTML("Press the Reset button to clear the selections.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\selectobjecttypes.png"
                sCaption = "Select Objects by Type"

            Case "Object Settings (OP)"

                ' No intro row: the list starts right after the heading, followed by a note and
                ' two images. The first image is placed at once with the label as caption.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To set the color, style and width of all objects, choose Object Settings from the Objects menu or select the desired setting to change the from the status bar at the bottom of the screen.", sBodyText)
                AppendNumberedListItemHTML("Select the desired color from the color picker.", sBodyText)
                AppendNumberedListItemHTML("Select the desired style (solid, dashed, etc.) and width and press Apply.", sBodyText)
                AppendNumberedListItemHTML("You can also change settings on the bottom status bar on the Pattern Design screen.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("These settings only affect new objects placed in the drawing.  See Change Object Properties (CH) to change the properties of existing objects.", sBodyText)

                sImage = sImagePath & "PDS\Tools\objectsettings.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\objectsettings2.png"
                sCaption = "Object Settings on Status Bar"

            Case "Offset (OF)"
                ' A numbered list and a bulleted list follow each other. Each is closed before the
                ' next is opened, and the note comes after both.
                sImage = sImagePath & "PDS\Tools\offset.png"
                sCaption = sHelpItem

                InsertHelpRow("Offset (OF) creates a parallel matching line or arc at a fixed distance from a selected object. The new object can be drawn on either side of the original and will be of the same object type (line or arc) as the original.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Offset (OF) from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired offset distance and press Apply.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to offset.", sBodyText)
                AppendNumberedListItemHTML("Move the mouse to se a preview of the offset object.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the side to place the offset object.", sBodyText)
                AppendNumberedListItemHTML("Press Apply or Space Bar to repeat Offset.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Use the Offset (OF) command to create facings and add seam allowances.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the spacebar to repeat the Offset command.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Offset can only be used on LINES and ARCS.  Offset will not work on CIRCLES or CURVES.", sBodyText)

            Case "Open Files (Ctrl O)", "Open Files (FO)"
                ' Two labels. The first image is placed with sHelpItem as its caption. The later
                ' assignment changes only sImage, so the closing call reuses the same caption, for
                ' example Open Files (FO) under both images.
                InsertHelpRow("To open existing Pattern Design files, choose Open (CTRL O) or Merge (FM) from the File menu.  The Open command <strong>clears</strong> the current drawing window before opening the selected file.  The Merge command retains the objects in the current drawing and adds the selected file to existing objects.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If necessary, change the path and drive to locate the file you wish to open and then select the desired file to open.  A preview will appear in the preview window.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Uncheck the <strong>Ungroup</strong> box on the toolbar if you do not wish to ungroup the patterns when they are opened onto the Pattern Design drawing screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the file name from the list box and press <strong>Open</strong> on the toolbar.  The dialog box closes and the selected file opens.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open the folder in the Windows File Manager, press <strong>Folder</strong> on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete a file, select it in the list and press <strong>Delete</strong> on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view, open, or delete recent files, click on the <strong>Recent</strong> tab.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view, open, or delete back up files, click on the <strong>Back Up</strong> tab.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\openfile1.png"
                sCaption = sHelpItem
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\openfile2.png"

            Case "Ortho Mode"
                ' Two rows, then bullets identical to the Control-key section of Keys. The image
                ' also matches that section, but here it is left for the closing call rather than
                ' placed inline.
                InsertHelpRow("Ortho Mode is the ability to draw a line exactly horizontal or exactly vertical.", sBodyText)

                InsertHelpRow("To toggle Ortho Mode, hold the Control key down to draw a perfectly straight line.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Control key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\controlkey.png"
                sCaption = "Control Key"

            Case "Pan Once (PA)"
                ' Pan Once and Pan (ALT) use the same two images and captions: the before view is
                ' placed inline and the after view is left for the closing call.
                InsertHelpRow("Pan Once (PA) shifts the drawing view once without changing the magnification of the objects in the drawing. ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click and hold down the left mouse button and drag the cursor to the new location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click down to place the drawing in the new location.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\Pan1.png"
                sCaption = "Before Pan"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\Pan2.png"
                sCaption = "After Pan"

            Case "Pan (ALT)"
                ' Same image pair as Pan Once. The longer intro row and four bullets are the only
                ' differences.
                InsertHelpRow("Pan (ALT) shifts the drawing view without changing the magnification of the objects in the drawing. Pan (ALT) allows the drawing to be moved multiple times until the ESCAPE key is pressed.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Position the cursor at the start location and hold down the <strong>ALT</strong> key.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click and hold down the left mouse button and drag the cursor to the new location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Release the <strong>ALT</strong> key and the left mouse button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <strong>ESCAPE</strong> to end Pan.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\Pan1.png"
                sCaption = "Before Pan"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\Pan2.png"
                sCaption = "After Pan"

            Case "Print Test Square"
                ' Single image captioned with the label, one intro row and a five-step list.
                sImage = sImagePath & "PDS\Tools\printtestsquare.png"
                sCaption = sHelpItem

                InsertHelpRow("Place Symbol is used to add pattern marking symbols such as buttonholes, Place on Fold lines and grainlines.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Place Symbol from the Symbols menu.  The Place Symbols box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the Print Test Square from the list box.", sBodyText)
                AppendNumberedListItemHTML("Enter the Length", sBodyText)
                AppendNumberedListItemHTML("Press the Place button and position the symbol on the screen and CLICK or SNAP the symbol into place.", sBodyText)
                AppendNumberedListItemHTML("Close the Place Symbols box.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Place Symbol (PS)"
                ' Fourteen steps in one numbered list. The intro row text is also used by Print
                ' Test Square, so a change to it here does not update that branch.
                sImage = sImagePath & "PDS\Tools\placesymbol.png"
                sCaption = sHelpItem

                InsertHelpRow("Place Symbol is used to add pattern marking symbols such as buttonholes, Place on Fold lines and grainlines.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Place Symbol from the Design menu.  The Place Symbols box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the desired symbol from the list box.", sBodyText)
                AppendNumberedListItemHTML("Enter the Length or Diameter if applicable.  Enter the number of copies.  Set the offset distance if the number of copies is greater than 1.  Set the direction either horizontal or vertical.", sBodyText)
                AppendNumberedListItemHTML("Press the Place button and position the symbol on the screen and CLICK or SNAP the symbol into place.", sBodyText)
                AppendNumberedListItemHTML("You can add multiple copies of the same symbol by repeatedly pressing the Place button.", sBodyText)
                AppendNumberedListItemHTML("Select the desired color for the symbol from the Color Edit box.", sBodyText)
                AppendNumberedListItemHTML("To change the orientation or scale, select the symbol and choose a tool on the Place Symbols docker.", sBodyText)
                AppendNumberedListItemHTML("To rotate the symbol 90 degrees, press the Rotate button.", sBodyText)
                AppendNumberedListItemHTML("To flip the symbol up-side down or right-side-up, press one of the Flip buttons.", sBodyText)
                AppendNumberedListItemHTML("To tilt the symbol one degree at a time, press the Tilt + or Tilt - buttons.", sBodyText)
                AppendNumberedListItemHTML("To change the size of the symbol, enter new horizontal and vertical percentage values in the boxes and press the Scale button.  For example, to double the size, enter 50 in the horizontal and vertical boxes, choose Grow, and press Scale.  The horizontal and vertical values do not have to be the same.", sBodyText)
                AppendNumberedListItemHTML("To align the symbol to another object, press the Align button.  This works in the same manner as the Align command under the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("When finished placing and adjusting symbols, close the Place Symbols box.", sBodyText)
                AppendNumberedListItemHTML("To delete a symbol from the drop down box, press the Delete Symbol button.  This command CANNOT be undone.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Point (PO)"
                ' The caption is fixed as Standard Points rather than taken from the label. The
                ' four bullets are identical to the standard-point section of Point Types.
                sImage = sImagePath & "PDS\Tools\standardpoints.png"
                sCaption = "Standard Points"

                InsertHelpRow("Standard Points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Point (PO) from the Create menu to draw standard points.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Just like the lines, arcs, circles, and rectangles, standard points can be moved separately and deleted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Standard points will appear as a small cross shape and can be printed and plotted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Locate Points and Locate Mid Point tools place standard points on the screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Point Types"
                ' Two sections under level-two headings, separated by a divider after the first
                ' image. The first heading reuses the Construction Pts (CP) intro text, and the
                ' standard-point bullets match Point (PO).
                InsertHelpRow("The Pattern Design uses two different point types to aid in the editing process: Construction Points and Standard Points.", sBodyText)

                InsertHelpH2("Construction points appear as a tiny ""x"" on each object and do not print.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Moving constructions points will change the shape or the location of the object on the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Construction points cannot be deleted without deleting the object.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc; the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The display of the construction points can be turned off and on under the Utilities menu.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\constructionpoints.png"
                sCaption = "Construction Points"
                PlaceHelpImageBelow(sImage, sCaption)

                InsertHelpImageDivider(sBodyText)

                InsertHelpH2("Standard Points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Point (PO) from the Create menu to draw standard points.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Just like the lines, arcs, circles, and rectangles, standard points can be moved separately and deleted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Standard points will appear as a small cross shape and can be printed and plotted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Locate Points and Locate Mid Point tools place standard points on the screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\standardpoints.png"
                sCaption = "Standard Points"

            Case "Print (FP)"

                ' No intro row. The second image comes from the Print folder rather than PDS, for
                ' example …\Help\Images\Print\PrintScreen.png.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Review the Print Screen topics for details on the Print Screen tools.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\printobjects.png"
                sCaption = "Select Objects to Print"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "Print\PrintScreen.png"
                sCaption = "Cameo Print Screen"

            Case "PDF Files", "Print to PDF", "PDF Patterns"

                ' Three labels share this body. Its images sit directly under the image root, for
                ' example …\Help\Images\PDFFile.png. Two are placed inline and the third is left
                ' for the closing call.
                InsertHelpRow("PDF files are most typically opened by Adobe Reader or programs such as Word. Patterns and Reports can be saved to the PDF file format.", sBodyText)

                InsertHelpRow("Patterns from all modules and libraries can be PRINTED to a PDF file.  Reports can be saved to PDF.", sBodyText)

                InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)

                InsertHelpRow("If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Articles tab on the Help screen. ", sBodyText)

                sImage = sImagePath & "PDFFile.png"
                sCaption = "PDF Document"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PrintPDFDriver.png"
                sCaption = "PDF Printer Driver"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "HelpPrintPDF.png"
                sCaption = "Printing to PDF Article"

            Case "Quick Change (QC)"
                ' Intro row and a two-step list, caption copied from the label.
                sImage = sImagePath & "PDS\Tools\quickchange.png"
                sCaption = sHelpItem

                InsertHelpRow("Quick Change (QC) changes the color, width, style and type object properties of the selected objects to the current object settings.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the desired objects.", sBodyText)
                AppendNumberedListItemHTML("Choose Quick Change (QC) from the Objects menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Rectangle (RE)"
                sImage = sImagePath & "PDS\Tools\rectangles.png"
                sCaption = sHelpItem

                ' No intro row. The note after the list gives a worked entry, 5,8, read as width 5
                ' and height 8 in the current units.
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Rectangle (RE) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place the first corner of the rectangle.", sBodyText)
                AppendNumberedListItemHTML("Drag the mouse up and to the right.  A rubberbanding rectangle will appear to guide you in placing the opposite corner.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP, or ENTER a distance to place the opposite corner of the rectangle.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("You can enter the diagonal distance from the first point to the opposite diagonal corner or enter the width (first) and height (second) for the rectangle.  Example: 5,8 will create a rectangle that is 5 units (ins or cms) wide and 8 units (ins or cms) high.", sBodyText)


            Case "Reprint Files (RP)"
                ' Text only: three rows and a note. The first image is placed inline, and the
                ' second is given an empty caption because sCaption is set to an empty string.
                InsertHelpRow("The Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.", sBodyText)
                InsertHelpRow("Reprint Patterns allows you to recall a style that has been previously printed and reprint it.", sBodyText)
                InsertHelpRow("You can choose to print one or all patterns. ", sBodyText)
                InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout OR you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)

                sImage = sImagePath & "PDS\Menus\reprintfilemenu.png"
                sCaption = "Reprint on the File Menu"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\reprint.png"
                sCaption = ""

            Case "Reset Docker Location"
                ' One-step numbered list. The list helpers are still used, so the step shows with
                ' the same numbering style as longer lists.
                sImage = sImagePath & "PDS\Menus\resetdockerlocation.png"
                sCaption = sHelpItem

                InsertHelpRow("Sometimes the pop up docker screen can get moved to a location off the screen.  Reset Docker Location resets the docker pop up screen to its original default location.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Reset Docker Location from the Utilities menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Reset Object Defaults (RF)"
                ' Intro row and a one-step list. It pairs with Match Object (MO), whose last step
                ' names this command.
                sImage = sImagePath & "PDS\Menus\resetobjectdefaults.png"
                sCaption = sHelpItem

                InsertHelpRow("Reset Object Defaults resets the program defaults for color, width, style, and type if Match Object (MO) has changed the defaults.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To change the object color, width, style, and type back to the original settings, choose Reset Object Defaults (RF) from the Objects menu.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Rotate (RO)"
                ' Rotate, Rotate by Angle and Rotate by Units share one shape: image pair, intro
                ' row, then a numbered list of five or six steps.
                sImage = sImagePath & "PDS\Tools\rotate.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate (RO) provides a free hand method for rotating.  For precision rotation, choose Rotate by Angle (RA) or Rotate by Units (RU).", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate.", sBodyText)
                AppendNumberedListItemHTML("Choose Rotate (RO) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the pivot point.", sBodyText)
                AppendNumberedListItemHTML("Move the mouse to rotate the objects.", sBodyText)
                AppendNumberedListItemHTML("CLICK to place the objects in the desired location.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Rotate by Angle (RA)"
                sImage = sImagePath & "PDS\Tools\rotatebyangle.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate by Angle (RA) rotates selected objects around a pivot point. The angle of rotation is defined by entering the degrees to rotate.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate.", sBodyText)
                AppendNumberedListItemHTML("Choose the Rotate by Angle (RA) command from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to set the pivot point. The Rotate by Angle box will appear.", sBodyText)
                AppendNumberedListItemHTML("Set the rotation angle to the desired degrees. A positive number will rotate COUNTER clockwise and a negative number will rotate CLOCKWISE.", sBodyText)
                AppendNumberedListItemHTML("Press Apply and the objects will rotate.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Rotate by Units (RU)"
                sImage = sImagePath & "PDS\Tools\rotatebyunits.png"
                sCaption = sHelpItem

                InsertHelpRow("Rotate by Units (RU) rotates selected objects around a pivot point. The angle of rotation is defined by entering the distance to rotate in the default working units (inches or centimeters). The objects will rotate on the pivot point of a defined line.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to rotate and choose Rotate by Units (RU) from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to set the pivot point.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to select a point as the other end of the rotation’s axis line. The Rotate by Units box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired distance to rotate.", sBodyText)
                AppendNumberedListItemHTML("Set the rotation direction for the objects to CLOCKWISE or COUNTER clockwise.", sBodyText)
                AppendNumberedListItemHTML("Press Apply and the objects will rotate.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Rounding (RN)"
                ' Intro row and a four-step list. The image caption reads Rounding (RN).
                sImage = sImagePath & "PDS\Tools\rounding.png"
                sCaption = sHelpItem

                InsertHelpRow("Rounding (RN) joins and trims two lines with an arc of specified radius that is tangent to both.  Use the Rounding command to create rounded corners or bends.  This tool cannot be used on arcs.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Rounding (RN) command from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the Rounding radius and press the Apply button.", sBodyText)
                AppendNumberedListItemHTML("CLICK the first line to be rounded.", sBodyText)
                AppendNumberedListItemHTML("CLICK the second line to be rounded and the rounded objects will be trimmed automatically.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Save File As (FA)"
                ' Intro row, four-step list, then a note pointing to another topic.
                sImage = sImagePath & "PDS\Tools\savefileas.png"
                sCaption = sHelpItem

                InsertHelpRow("Save As (FA) saves the current drawing under a new file name and renames the current drawing to that name.  Save (CTRL S) saves the current drawing to the current name.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Save As (FA) command from the File menu.  A dialog box appears with a list of existing drawings displayed in the current path.", sBodyText)
                AppendNumberedListItemHTML("Browse to the desired location to save the file.", sBodyText)
                AppendNumberedListItemHTML("Select the file type - Cameo file (.pat), vector file (.dxf), raster file (.png) or technical drawing (.tdr).  Please note that files saved as raster files cannot be edited in the Pattern Design.  Raster files can be edited in programs such as Paint.", sBodyText)
                AppendNumberedListItemHTML("Type a file name in the File Name box and press Save.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("See the Help topic on File Formats for more details.", sBodyText)

            Case "Save File (Ctrl S)"
                ' Here the text comes before the image pair. This order does not affect the
                ' output, because the pair is only read after End Select.
                InsertHelpRow("Save (CTRL S) saves the current drawing to the current name overwriting the existing file.", sBodyText)

                sImage = sImagePath & "PDS\Tools\savefile.png"
                sCaption = sHelpItem

            Case "Save to PNG"
                ' A single row with the image pair set first. As in the other branches, where the
                ' assignments sit inside the branch does not change the page.
                sImage = sImagePath & "PDS\Tools\savefilepng.png"
                sCaption = sHelpItem

                InsertHelpRow("Save to PNG saves the current drawing to a raster image file in the PNG format.  PNG files can be opened and edited in image programs such as Windows Paint.", sBodyText)

            Case "Save Symbol (SY)"
                sImage = sImagePath & "PDS\Tools\savesymbol.png"
                sCaption = sHelpItem

                ' The character limit in the steps exists only as help text; nothing in this
                ' module enforces it.
                InsertHelpRow("Save Symbol (YS) is used to create and save user-drawn pattern making symbols. Once saved, these symbols will appear in the drop down list box in the Place Symbol function.  They can be placed and manipulated as any other symbol.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Clear the drawing screen (DX).", sBodyText)
                AppendNumberedListItemHTML("Draw the symbol using the geometry tools found under the Create menu.  Make certain to draw it to the actual desired size.", sBodyText)
                AppendNumberedListItemHTML("Choose the Save Symbol (YS) command from the Symbols menu.  The Save Symbols box will appear.", sBodyText)
                AppendNumberedListItemHTML("Type in a name for the new symbol.  There is a maximum character limit of 25 and press the Apply button.", sBodyText)
                AppendNumberedListItemHTML("The symbol will now be saved on the hard drive and will appear in the Place Symbol function.", sBodyText)
                AppendNumberedListItemHTML("To make changes to an existing symbol, select the symbol and choose Ungroup (GX) from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("Make all desired changes and follow the steps above to turn the objects back into a symbol.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Scale (SZ)"
                ' Intro row and a four-step list. The last step is a worked example rather than an
                ' action.
                sImage = sImagePath & "PDS\Tools\scale.png"
                sCaption = sHelpItem

                InsertHelpRow("Scale (SZ) changes the height or width (or both) of selected objects by the percentages entered.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the objects to scale and choose the Scale (SZ) command from the Transform menu.", sBodyText)
                AppendNumberedListItemHTML("Enter the horizontal (width) percentage and vertical (height) percentage as desired.  Choose Shrink or Grow and select to scale proportionally, as desired.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to scale the objects.", sBodyText)
                AppendNumberedListItemHTML("For instance, to shrink objects 5% in both directions, enter 5 for the horizontal and vertical directions and choose Shrink.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Break (BR)", "Scissors (BR)"
                ' Two labels. The heading and caption follow whichever label matched, while the
                ' body text always says Scissors (BR).
                sImage = sImagePath & "PDS\Tools\scissors.png"
                sCaption = sHelpItem

                InsertHelpRow("Scissors (BR) breaks one object into two objects.  The Scissors (BR) tool only works on lines and arcs.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Locate a point on the object where the break is to occur if there is not a construction point at the desired location.", sBodyText)
                AppendNumberedListItemHTML("Choose the Scissors (BR) command from the Tools menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the object to be cut.", sBodyText)
                AppendNumberedListItemHTML("SNAP twice to the point placed on the object to cut it at that point.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Seam Allowance (SL)"
                ' Intro row and a five-step list. Both texts describe sew-line rules that only the
                ' drawing tool itself applies.
                sImage = sImagePath & "PDS\Tools\seamallowance.png"
                sCaption = sHelpItem

                InsertHelpRow("Seam Allowances (SL) can be used to add seam allowances to sew lines.  Seam Allowances will be designated as Cut Lines.  Only lines and arcs can be selected for creating seam allowances.  Lines and arcs selected should form a continuous boundary.  You can select a partial boundary or a completely closed boundary but each line or arc must have a point in common with the previous line or arc.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the lines and arcs.  These lines and arcs must be designated as sew lines.  Select Adjoining may be used.  Deselect any objects that are not part of the actual boundary of the pattern (i.e. dart legs, sew lines, etc.)", sBodyText)
                AppendNumberedListItemHTML("Choose the Seam Allowances command from the Design menu.  The Seam Allowances box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the offset distance for the seam allowances.", sBodyText)
                AppendNumberedListItemHTML("Check the Mitre Corners check box to mitre the intersections.", sBodyText)
                AppendNumberedListItemHTML("Press Apply and the seam allowances will be placed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Segment (SG)"
                ' The note follows the closed list as its own row, after the four steps.
                sImage = sImagePath & "PDS\Tools\segment.png"
                sCaption = sHelpItem

                InsertHelpRow("Segment (SG) can be used to break a line or arc into two or more lines or arcs.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the line or arc to segment.", sBodyText)
                AppendNumberedListItemHTML("Choose the Segment (SG) command from the Tools menu. The Segment Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the number of segments to create.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Segment can be used prior to launching the Slash/Spread or Slash/Pivot tools for repeat slashing. To see the breaks, turn Construction Points (CP) on in the Utilities menu.", sBodyText)

            Case "Selecting Objects", "Color Select (CS)"
                ' Two labels share one body. The caption follows the matched label, so it reads
                ' Selecting Objects or Color Select (CS).
                sImage = sImagePath & "PDS\Tools\selectwindow.png"
                sCaption = sHelpItem

                InsertHelpRow("To edit objects, they must first be selected.  Selecting the correct objects is critical to obtaining the desired results. Selection commands are found on the Select menu.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Selection Arrow is the default mode for the Pattern Design.  Select objects one at a time by CLICKING on them with the LEFT mouse button or several at once by dragging a selection window around a group of objects.  When the objects are selected, they will change to the color RED.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select All (SA) selects all visible objects in the drawing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select Crossing (SC) selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Color Select (CS) selects all objects that are the same color as the first selected object.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.   Use the Shift key and click with the left mouse button to build selection sets. To deselect objects, hold down the Shift key and click on the object with the Left mouse button.", sBodyText)

            Case "Select - Shift Key"
                ' Repeats the last three Shift-key bullets of Keys, with the final bullet not
                ' bolded here, so edits to that wording belong in both branches.
                sImage = sImagePath & "PDS\Tools\shiftkey.png"
                sCaption = sHelpItem

                InsertHelpRow("The <strong>SHIFT </strong>key can be used to build selection sets.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Hold the SHift key down and CLICK on an object one at a time to SELECT or DESELECT it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-dkred txt-lg""><strong>RED </strong></span>as they become selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Objects MUST BE SELECTED before they can be edited.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Selection Filter (SF)"
                ' Each bullet opens with a span of class textHelpLabel that marks the field name.
                ' The numbered steps follow in a second list, opened after the bullets are closed.
                sImage = sImagePath & "PDS\Tools\selectionfilter.png"
                sCaption = sHelpItem

                InsertHelpRow("Selection Filter (SF) allows you to specify properties to use when selecting objects.  You can select objects based on their kind, type, style, and width.  The filter quickly selects objects in a complex drawing.  For example, you could select all circles specified as cut outs.  ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Object:</span> Selects the kind Of Object For the selection criteria.  Includes arc, circle, line, point, symbol, And text.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Type:</span> Sets the object type as the selection criteria.  Includes sew lines, cut lines, internal lines, cut outs, drill holes, grainlines, grade lines, stripe lines, plaid lines, foldlines, mirror lines, and notches.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style:</span> Sets the line style as the selection criteria.  Includes solid, dashed, etc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Width:</span> Sets the line width as the selection criteria.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Selection Filter (SF) from the Select menu.", sBodyText)
                AppendNumberedListItemHTML("To select objects, set the desired criteria and press the Select button.  All object matching the criteria set, will be highlighted in RED.", sBodyText)
                AppendNumberedListItemHTML("To reset the selection criteria, press Reset.  The Selection Filter will automatically be reset when the docker is closed.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Settings"
                ' Two rows, a bulleted list labelled with textHelpLabel spans, then three images.
                ' The first two are placed inline and the third is left for the closing call.
                InsertHelpRow("The Settings Screen provides access to global Pattern Design settings.  Choose Settings on the Pattern Design Home screen.", sBodyText)

                InsertHelpRow("The following settings can be made for the Pattern Design.  Please note that these settings can be changed at any time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Print Settings:</span> determines the settings used for printing patterns. See the section on Printing for further details of on each setting.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Text Settings:</span> settings for text added to patterns using the Pattern Design Text Editor.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Toolbar Settings:</span> reset the toolbars to factory settings.  This command cannot be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Always Show Super Tooltips:</span> When checked, super tooltips will be displayed when hovering over toolbar buttons on the Pattern Design screen.  If Show Super Tooltips is unchecked, regular tooltips will be displayed when hovering over each toolbar button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Reminders:</span> remind when page number is turned off and remind to print to PDF.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\pdssettings.png"
                sCaption = "Pattern Design Settings"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\supertooltips.png"
                sCaption = "Super Tooltips"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\tooltips.png"
                sCaption = "Regular Tooltips"

            Case "Size Manager"
                ' Two rows and no list. The image pair set after them is placed by the closing
                ' call.
                InsertHelpRow("If you have opened a graded nest via the Pattern Viewer, the Size Manager in the Utilities menu will become enabled.  The Size Manager displays the detected sizes in the nest and provides a list of those sizes.", sBodyText)
                InsertHelpRow("Use the Size Manager to show/hide each size to facilitate the editing process.", sBodyText)

                sImage = sImagePath & "PDS\Tools\pdssizemanager.png"
                sCaption = sHelpItem

            Case "Slash/Pivot (SV)"
                ' Slash/Pivot and Slash/Spread share their second row word for word and have the
                ' same structure: two rows, a numbered list, then a closing note.
                sImage = sImagePath & "PDS\Tools\slashpivot.png"
                sCaption = sHelpItem

                InsertHelpRow("Slash/Pivot (SV) is used to create styles where a section of a pattern is rotated around a pivot point, such as for an A-line skirt. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)

                InsertHelpRow("Draw the slash line using Snap Midpoint (SM) or Snap Object (SO) to attach the new line to existing lines or use the Intersect (IN) command to trim or extend the slash line.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Slash/Pivot (SV) command from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the point that will be used as the pivot point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pivot line. The Select Objects box appears.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to pivot and press the Ok button. The Slash/Pivot box appears.", sBodyText)
                AppendNumberedListItemHTML("Enter the amount to pivot.", sBodyText)
                AppendNumberedListItemHTML("Choose the direction to pivot the selected objects. Use the option buttons to select CLOCKWISE or COUNTER clockwise.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to pivot the selected objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be ""slashed"". Objects can also be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Pivot process to ensure the correct lines will pivot.", sBodyText)

            Case "Slash/Spread (SS)"
                ' Six-step list. The closing note is longer than in Slash/Pivot but makes the same
                ' point about slash lines.
                sImage = sImagePath & "PDS\Tools\slashspread.png"
                sCaption = sHelpItem

                InsertHelpRow("Slash/Spread (SS) aids in the creation of yokes, gathered skirts, and pleats. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)

                InsertHelpRow("Draw the slash line using Snap Midpoint (SM) or Snap Object (SO) to attach the new line to existing lines or use the Intersect (IN) command to trim or extend the slash line.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose the Slash/Spread (SS) command from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the slash line. The Select Objects box will appear.", sBodyText)
                AppendNumberedListItemHTML("Select the objects to move and press the Apply button. The Slash/Spread box will appear.", sBodyText)
                AppendNumberedListItemHTML("Enter the amount to spread.", sBodyText)
                AppendNumberedListItemHTML("Choose the direction to move the selected objects. Use the option buttons to select up, down, right, or left.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to spread the selected objects.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be ""slashed"". If objects fail to break, use the Scissors (BR) command in the Tools menu to break the objects. Objects can also be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Spread process to ensure that the correct lines will spread.", sBodyText)


            Case "Snapping"
                ' Same opening row as Clicking. The first image reuses clicksnap2.png with a snap
                ' caption, and the second is placed with an empty caption.
                InsertHelpRow("There is one concept essential to the successful use of the Pattern Design:  Clicking and Snapping.  Some commands require clicking on an object or anywhere inside the drawing screen and other commands require snapping to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Snapping is indicated when an exact location or point is required to execute the command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To SNAP, move the cursor near the object or point and press down on the RIGHT mouse button and then let up the RIGHT mouse button.  The right mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Watch the Command Line for instructions on when to Click and when to Snap.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\clicksnap2.png"
                sCaption = "SNAP with RIGHT mouse button"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\clicksnap.png"
                sCaption = ""

            Case "Specification (SK)"
                ' Intro row and a five-step list, caption copied from the label.
                sImage = sImagePath & "PDS\Tools\specification.png"
                sCaption = sHelpItem

                InsertHelpRow("Specification (SK) is used to measure and add dimensions to objects.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Specification (SK) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("SNAP to one end point of the object and SNAP to the other end point of the object.", sBodyText)
                AppendNumberedListItemHTML("Change the measurement text, if desired.", sBodyText)
                AppendNumberedListItemHTML("Enter the desired text height.", sBodyText)
                AppendNumberedListItemHTML("Press Apply to add the specification.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Square Line (SQ)"
                ' Intro row and a five-step list. The image is placed by the closing call after
                ' the steps.
                sImage = sImagePath & "PDS\Tools\squareline.png"
                sCaption = sHelpItem

                InsertHelpRow("Square Line (SQ) draws a line perpendicular to an existing line or arc at the end point selected.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the line or arc to square.", sBodyText)
                AppendNumberedListItemHTML("Choose Square Line (SQ).", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end point of the line from which to square the new line.  Enter the length of the squared line from the point selected in step 2.", sBodyText)
                AppendNumberedListItemHTML("Press the Apply button to draw the squared line.", sBodyText)
                AppendNumberedListItemHTML("Press the Flip button to change the direction of the squared line, if necessary.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Stretch (ST)"
                ' A single intro row and a six-step list. The Control-key step repeats the ortho
                ' advice given elsewhere.
                sImage = sImagePath & "PDS\Tools\stretch.png"
                sCaption = sHelpItem

                InsertHelpRow("Use Stretch to lengthen or shorten selected objects.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the pattern with the objects to be stretched.", sBodyText)
                AppendNumberedListItemHTML("Choose Stretch from the Tools menu, the top toolbar or type ST.", sBodyText)
                AppendNumberedListItemHTML("Drag a window that encloses the points to be moved. ", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place a starting reference point.  The distance and angle from this point to the next point will determine the distance and direction that all captured points will be moved.", sBodyText)
                AppendNumberedListItemHTML("Hold the Control key down to move the points in an exactly vertical or horizontal direction.", sBodyText)
                AppendNumberedListItemHTML("CLICK, SNAP or ENTER the amount to stretch on the keyboard and press the Enter key.  The captured points and objects will be moved to the new location.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Tape Measure (TM)"
                ' Here the intro row is a single instruction rather than a description, followed
                ' by a four-step list.
                sImage = sImagePath & "PDS\Tools\measure3.png"
                sCaption = sHelpItem

                InsertHelpRow("Choose Tape Measure (TM) from the Measure menu.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select one or more objects and press the 1 button. Hold the Shift Key down to select multiple objects.", sBodyText)
                AppendNumberedListItemHTML("Lengths of each object will be added together and the total displayed next to the 1 button.", sBodyText)
                AppendNumberedListItemHTML("Select another set of objects and press the 2 button. The total length will be displayed.", sBodyText)
                AppendNumberedListItemHTML("Use the add, subtract, multiply, and divide buttons as desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Text (TE)"
                ' Seven-step list covering placing, editing, importing and pasting text.
                sImage = sImagePath & "PDS\Tools\text.png"
                sCaption = sHelpItem

                InsertHelpRow("Text (TE) is used to add labels or notes to a drawing.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose Text (TE) from the Create menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK or SNAP to place a starting point for the text and the Text Editor appears.", sBodyText)
                AppendNumberedListItemHTML("Set the font, text height, rotation and color as desired and type the text.  To create multiple lines of text, press the Enter key at the end of each line and press Apply to place the text.", sBodyText)
                AppendNumberedListItemHTML("To change text already placed, select the text and choose the Text (TE) command.  The text will appear in the Text Editor.", sBodyText)
                AppendNumberedListItemHTML("To import text from a Notepad text file, press the Import button.  Browse to the desired text file to open it.", sBodyText)
                AppendNumberedListItemHTML("To paste text from the Windows clipboard, place the cursor in the text box and press the Paste button", sBodyText)
                AppendNumberedListItemHTML("Check the box to set the current text properties as the default text properties, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Trace Mode (TR)"
                ' Three rows, a note and a five-step list, then three images. The first two are
                ' placed inline in order and the third is left for the closing call.
                InsertHelpRow("Trace Mode (TM) toggles tracing mode on and off.", sBodyText)

                InsertHelpRow("<strong>Trace Mode - ON</strong> locks the image so that it cannot be moved during tracing.", sBodyText)

                InsertHelpRow("<strong>Trace Mode - ON</strong> sets the object color to deep pink and the object width to 3 to make it easier to see lines and arcs as you are tracing patterns.", sBodyText)

                InsertHelpNoteHTML("For multi-sizes patterns, change the line color, as desired, in the Color box on the bottom bar.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Open the PNG, BMP, or JPG file to trace.", sBodyText)
                AppendNumberedListItemHTML("Choose Trace Mode (TM) from the Utilities menu to turn on Trace Mode.", sBodyText)
                AppendNumberedListItemHTML("Trace the image as desired.", sBodyText)
                AppendNumberedListItemHTML("Choose Trace Mode (TM) from the Utilities menu to turn Trace Mode off.", sBodyText)
                AppendNumberedListItemHTML("Choose to delete the image that was traced, if desired.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\Tools\tracemode1.png"
                sCaption = "Object Settings"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\tracemode2.png"
                sCaption = "Tracing Patterns"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\tracemode3.png"
                sCaption = "Traced Multi-Sized Pattern"


            Case "Touch Screen Mode"
                ' A single row with the image pair set first and placed by the closing call.
                sImage = sImagePath & "PDS\Tools\touchscreenmode.png"
                sCaption = sHelpItem

                InsertHelpRow("Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional buttons will be available for devices with touch screens.", sBodyText)

            Case "Trace Digital Patterns"
                ' A row and a note; the image points to the article the note mentions.
                InsertHelpRow("Digitizing or tracing patterns in Cameo Pattern Design is a fairly simple process that can produce extremely accurate patterns. You will need a digital camera or smart phone with a camera to photograph your paper patterns.", sBodyText)

                InsertHelpNoteHTML("Review the article Tracing Digital Patterns on the Articles tab.", sBodyText)

                sImage = sImagePath & "PDS\HelpTrace.png"
                sCaption = "Tracing Patterns Article"

            Case "Trap Angle"
                ' Reuses the Control-key image from Keys and Ortho Mode. The first bullet repeats
                ' their trap-angle bullet word for word.
                sImage = sImagePath & "PDS\Tools\controlkey.png"
                sCaption = sHelpItem

                InsertHelpRow("The trap angle is a built in function to aid in drawing exactly horizontal or exactly vertical lines (also known as Ortho Mode).  ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""snap"" exactly horizontal or vertical.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also hold the Control key down to constrain the cursor to Ortho Mode.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "True Dart (TD)"
                ' The note is added before the steps. The third step refers to step 2, the second
                ' Append call (the click on the fold line), so reordering those items would break
                ' the reference.
                sImage = sImagePath & "PDS\Tools\truedart.png"
                sCaption = sHelpItem

                InsertHelpRow("True Dart (TD) is used to close off the open end of a dart.", sBodyText)

                InsertHelpNoteHTML("Dart ends MUST be closed before using the Move Dart Point command.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose True Dart (TD) from the Design menu.", sBodyText)
                AppendNumberedListItemHTML("CLICK on the line the dart will fold into. If the dart is a vertical dart (i.e. waistline or shoulder), click on the line closest to the center of the pattern. If the dart is a horizontal dart (i.e. elbow, center, or side), click on the line closest to the bottom of the pattern.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the dart leg attached to the line clicked on in step 2.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the dart point.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end point of the other dart leg.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "True Pleat (TP)"
                ' A row follows the closed list, so this branch ends with text after the steps.
                ' The step-2 reference in its third step depends on item order, as in True Dart.
                sImage = sImagePath & "PDS\Tools\truepleat.png"
                sCaption = sHelpItem

                InsertHelpRow("True Pleat  is used to close off the open end of a pleat correctly.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Choose True Pleats (TP) from the Design menu.  ", sBodyText)
                AppendNumberedListItemHTML("CLICK on the line the pleat will fold into.  If the pleat is a vertical (i.e. waistline or shoulder), click on the line closest to the center of the pattern.  If the pleat is a horizontal  (i.e. elbow), click on the line closest to the bottom of the pattern.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the end of the pleat leg attached to the line chosen in Step 2.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the pleat leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the first end of the second pleat leg.", sBodyText)
                AppendNumberedListItemHTML("SNAP to the other end of the second pleat leg.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpRow("The open end of the pleat will be closed correctly and ready for seam allowance placement.", sBodyText)


            Case "UnAlign (UA)"
                ' Note first, then a six-step list. The image caption reads UnAlign (UA).
                sImage = sImagePath & "PDS\Tools\unalign.png"
                sCaption = sHelpItem

                InsertHelpRow("UnAlign (UA) replaces an aligned pattern back in its' original orientation.  Patterns can be aligned to check for smoothness of armhole and neckline curves, etc.  Patterns can then be unaligned once you have made any desired changes", sBodyText)

                InsertHelpNoteHTML("This command must be invoked after the Align command and before saving files and exiting the program.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Align one pattern to another using the Align (AL) command.", sBodyText)
                AppendNumberedListItemHTML("Make any changes to the either pattern.", sBodyText)
                AppendNumberedListItemHTML("Choose the Unalign (UA) command from the Measure menu.", sBodyText)
                AppendNumberedListItemHTML("The pattern that was rotated will become selected and the Selection Docker will appear.", sBodyText)
                AppendNumberedListItemHTML("Select any additional objects that you want to unalign and press the Apply button.", sBodyText)
                AppendNumberedListItemHTML("The pattern and any additional objects should now be at their original orientation.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Ungroup (Ctrl U)"
                ' Shares groupobjects.png with the Group branch; only the caption, which copies
                ' the label, tells the two apart.
                sImage = sImagePath & "PDS\Tools\groupobjects.png"
                sCaption = sHelpItem

                InsertHelpRow("UnGroup Objects (CTRL U) is used to break apart patterns that have been grouped so they can be edited.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Select the grouped objects to be ungrouped.", sBodyText)
                AppendNumberedListItemHTML("Choose UnGroup Objects (CTRL U) from the Objects menu.", sBodyText)
                AppendNumberedListItemHTML("The objects will be ungrouped and ready for editing.", sBodyText)
                AppendNumberedListItemHTML("If the Construction Points are on and grouped objects are ungrouped, you will now see the Construction Points.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

            Case "Ungroup Override"

                ' Row, two-step list and note, then two images. The first is placed inline and the
                ' second is captioned with the label by the closing call.
                InsertHelpRow("If you created a symbol and chose Set NOT Explodable when saving the symbol, it will not be ungrouped when the Ungroup (CTRL-U) command is executed.", sBodyText)

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("To override the Set NOT Explodable function, choose Ungroup Objects Override in the Objects menu.  ", sBodyText)
                AppendNumberedListItemHTML("It will ungroup all grouped objects. ", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                InsertHelpNoteHTML("This command CANNOT be undone.  See Saving Symbols.", sBodyText)

                sImage = sImagePath & "PDS\Tools\savesymbol1.png"
                sCaption = "Set Not Expldable"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\ungroupoverride.png"
                sCaption = sHelpItem

            Case "Undo (Ctrl Z)"
                ' Intro row and three bullets, image set first.
                sImage = sImagePath & "PDS\Menus\undo.png"
                sCaption = sHelpItem

                InsertHelpRow("Undo reverses the last drawing or editing operation performed by a tool. ", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reverse the last operation performed, press the Undo button on the top toolbar or choose Undo (Ctrl Z) from the Tools menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The last operation is undone; a drawn object will disappear, an erased object will reappear, etc.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Used repeatedly, it will continue to reverse operations in the opposite order drawn until the last save operation.", sBodyText)
                EndBulletListRowHTML(sBodyText)

            Case "Zooms"

                ' Row and six bullets. The folder is spelled PDS\menus here and PDS\Menus
                ' elsewhere; they resolve to the same folder only where the file system ignores
                ' case, as Windows file systems do by default.
                InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing.  This allows precise editing.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom In (ZI) enlarges the image size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Out (ZO) reduces the image size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Previous (ZP) returns to the previous zoom.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Zoom Selected (ZS) zooms selected objects to their largest magnification.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImage = sImagePath & "PDS\menus\zoomsmenu.png"
                sCaption = "Zooms Menu"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\Tools\zooms.png"
                sCaption = sHelpItem

            Case "Reference Card"
                ' Two rows, then images from two folders, learning\intro and PDS. The first is
                ' placed inline and the second is left for the closing call.
                InsertHelpRow("The Command Reference Card provides a list of all command found in Pattern Design, Line for Line, and other modules and libraries.  It lists each two-letter shortcut for the commands.", sBodyText)
                InsertHelpRow("To view and print the Cameo Command Reference Card, click on PDF Guides on the Help Center toolbar.", sBodyText)

                sImage = sImagePath & "learning\intro\helpguides.png"
                sCaption = "Reference Card"
                PlaceHelpImageBelow(sImage, sCaption)

                sImage = sImagePath & "PDS\pdsrefcard.png"
                sCaption = sHelpItem

            Case Else
                ' Any name not matched above, including an empty string, lands here after the
                ' heading has been written. It gets a centred prompt and a welcome image with no
                ' caption. For example, sHelpItem Foo yields the heading Foo, the prompt, then the
                ' welcome image.
                InsertCenteredLineHTML("Please select a help topic from the list.", sBodyText)
                sCaption = ""
                sImage = sImagePath & "CameoWelcome.png"
        End Select

        ' The one deferred placement, using whatever the branch last left in sImage and sCaption.
        ' For Pattern Viewer that is the third image, the first two having been placed inside the
        ' branch. The early-return topics never reach this line.
        PlaceHelpImageBelow(sImage, sCaption)

    End Sub


End Module
