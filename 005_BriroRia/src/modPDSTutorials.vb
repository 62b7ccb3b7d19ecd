''' <summary>
''' Builds the HTML body of the drawing-tool help articles: three introduction pages and sixteen
''' lessons, each covering one group of tools. Every Friend Sub receives the caller's body string
''' ByRef and passes it to the shared help helpers in reading order: headings, text rows, a numbered
''' step list between CreateNumberedListRowHTML and EndNumberedListRowHTML, then captioned figures
''' with dividers between them. The global gbPrintDoc flag controls trailing dividers and hides one
''' screen-only block. gbReleaseMode hides the section headings in three lessons. Image paths pass
''' through the shared sImageName, which is rewritten just before each figure is placed.
''' </summary>
Module modPDSTutorials
    ''' <summary>
    ''' Scratch field for the full path of the next figure. Every method assigns it immediately
    ''' before each PlaceArticleImageBelow call, so no figure depends on a value left behind by an
    ''' earlier method or an earlier figure.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Root folder for lesson figures. It is computed once, when the module's shared fields are
    ''' initialized, so it holds gsSystemPath as it was at that moment rather than at each call. The
    ''' trailing backslash lets lessons append relative names directly. For example, with
    ''' gsSystemPath "X:\Sys", "introcad\clicksnap1.png" becomes
    ''' "X:\Sys\Help\Images\Classes\introcad\clicksnap1.png". The intro pages do not use this field;
    ''' they join their paths from gsSystemPath at call time, and those paths point outside the
    ''' Classes folder.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Classes\"
    ''' <summary>
    ''' Column span passed as text to every CreateNumberedListRowHTML call in this module. Changing
    ''' this one value therefore changes the list row of every lesson at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' First page of the classes topic: an H1, two plain rows and the welcome picture with an empty
    ''' caption. It reads neither global flag, so screen and print output are identical, and it adds
    ''' no divider after the image.
    ''' </summary>
    Friend Sub PDSClassesIntro(ByRef sBodyText As String)
        ' The intro pages start at H1, while the lessons start at H2 or H3 and use H4 for
        ' sub-drills. That keeps the lesson headings nested under the intro headings when the
        ' pieces are combined into one body.
        InsertHelpH1("Pattern Design Classes", sBodyText)
        InsertHelpRow("The list on the left displays beginning and advanced flat pattern making classes.  These classes can be completed using the tools in the Pattern Design module.", sBodyText)
        InsertHelpRow("Please select a class from the list.", sBodyText)
        ' The welcome image sits directly under Help\Images, outside the Classes tree held in
        ' sImagePath, so its path is joined from gsSystemPath here. ProjectsGuideIntro builds the
        ' same path in the same way.
        sImageName = gsSystemPath & "\Help\Images\CameoWelcome.png"
        ' The empty third argument places the picture with no caption, unlike the lesson figures,
        ' which all carry caption text.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub

    ''' <summary>
    ''' Intro for the projects guide. It follows the same heading, rows, image order as
    ''' PDSClassesIntro and likewise ignores gbPrintDoc and gbReleaseMode.
    ''' </summary>
    Friend Sub ProjectsGuideIntro(ByRef sBodyText As String)
        InsertHelpH1("Cameo Projects Guide", sBodyText)

        InsertHelpRow("The Cameo Projects Guide contains projects for each of the main Cameo components - Pattern Design, Style Manager, Grading, Made to Fit, Line for Line, Marker Layout, and the Pattern Libraries.", sBodyText)
        InsertHelpRow("Please work through the projects in the order in which they are presented.  The Cameo check list also provides a guide on how to proceed through the tutorials and projects.", sBodyText)
        InsertHelpRow("Videos for each project can be found on the Help Center Videos tab.", sBodyText)
        sImageName = gsSystemPath & "\Help\Images\CameoWelcome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        ' The method ends on this second H1 and appends nothing beneath it, so the heading is the
        ' last thing this method writes to sBodyText.
        InsertHelpH1("Table of Contents", sBodyText)
    End Sub

    ''' <summary>
    ''' Intro for the lesson series. When gbPrintDoc is False it writes H1, row, row, note, image
    ''' and divider. When it is True it writes H1, row, row and divider.
    ''' </summary>
    Friend Sub CADTutorialsIntro(ByRef sBodyText As String)
        InsertHelpH1("Pattern Design Tutorials", sBodyText)
        ' The row is one string joined with & across a line continuation. The doubled quotes are
        ' VB's escape for a quote inside a literal, and they become the quote marks of the class
        ' attribute in the HTML. The txt-* class names are the emphasis styles used throughout the
        ' module.
        InsertHelpRow("The following lessons provide practice for the main CAD tools in the Pattern Design module.  " _
            & "Use the files in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder to complete each lesson.", sBodyText)
        InsertHelpRow("Videos for each project can be found on the Help Center Videos tab.", sBodyText)
        ' Screen-only block: the note and the help-guides picture are emitted only when gbPrintDoc
        ' is False. The divider after the If is written in both modes.
        If Not gbPrintDoc Then
            InsertHelpNoteHTML("The Pattern Design tutorials can also be found in the Cameo Projects Guide.", sBodyText)
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            ' This caption has no figure number, so it does not take part in the Figure 1 to
            ' Figure 32 sequence that the lessons use.
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
        End If
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' First lesson: four parallel drills (click line, snap line, click arc, snap arc). Each drill
    ''' is an H4, optional explanation rows, a numbered list and one captioned figure. Dividers
    ''' follow the first three figures in every mode, and the fourth figure gets one only in print
    ''' mode. Traced: with gbReleaseMode True and gbPrintDoc False it writes the H3, four drills and
    ''' three dividers. With gbReleaseMode False and gbPrintDoc True it also writes the leading H2
    ''' and a fourth divider.
    ''' </summary>
    Friend Sub CAD1ClickSnap(ByRef sBodyText As String)
        ' The "Essential Concepts" H2 is written only outside release mode, the same gate
        ' CAD7Align and CAD9Intersect place on their section headings. In release mode this lesson
        ' begins at its H3.
        If Not gbReleaseMode Then _
            InsertHelpH2("Essential Concepts", sBodyText)
        InsertHelpH3("Clicking and Snapping", sBodyText)

        InsertHelpH4("Click Line", sBodyText)
        ' Across the lessons, the word CLICK is always wrapped in the dkblue class and SNAP in the
        ' dkgreen class. New steps should reuse the same pairing so the two mouse actions keep the
        ' same colors.
        InsertHelpRow("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button when an exact location IS NOT required.", sBodyText)
        InsertHelpRow("To <span class=""txt-dkbluebold"">CLICK</span>, press down with the <span class=""txt-dkbluebold"">LEFT</span> mouse and then, <span class=""txt-dkgraybold"">without dragging the mouse</span>, let up the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        ' Opens a numbered list. The AppendNumberedListItemHTML calls that follow become its steps
        ' in call order, and EndNumberedListRowHTML closes it before the figure is placed. Every
        ' list in this module uses this open, items, close pattern with True and sColSpan, so new
        ' steps belong between the pair.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Line (LI) command.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Each drill has its own figure file, numbered clicksnap1 to clicksnap4 in drill order.
        sImageName = sImagePath & "introcad\clicksnap1.png"
        ' Captions carry hardcoded figure numbers that run consecutively across all lessons, from
        ' Figure 1 here to Figure 32 in CAD16Scissors. The step text cites them as "(Fig. n)".
        ' Inserting or removing a numbered figure means renumbering both the captions and the step
        ' references in every later lesson.
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1.  Clicking and Snapping - Click Line")
        InsertHelpImageDivider(sBodyText)

        ' Second drill: the same list shape as the first, preceded by four explanation rows
        ' because snapping needs more setup text than clicking.
        InsertHelpH4("Snap Line", sBodyText)
        InsertHelpRow("<span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button when an exact location or point on an object IS required.", sBodyText)
        InsertHelpRow("To <span class=""txt-dkgreenbold"">SNAP</span>, move the arrow cursor near the desired point and press down with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Without dragging the mouse</span>, let up the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        InsertHelpRow("You should see the arrow cursor jump to the nearest construction point or standard point.", sBodyText)
        ' The snap list mirrors the click list step for step, differing in the span class and the
        ' mouse button it names, plus a final item describing where the cursor attaches.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Line (LI) tool.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor near Box 1 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        AppendNumberedListItemHTML("Watch the cursor attach to the nearest point (a corner of the box or the number in it).", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\clicksnap2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2.  Clicking and Snapping - Snap Line")
        InsertHelpImageDivider(sBodyText)

        ' The arc drills have no explanation rows and go straight to their lists. Each has six
        ' items, two more than a line drill, for shaping the arc and placing its third point.
        InsertHelpH4("Click Arc", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Arc (AR) tool.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button (Fig. 3).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to shape the Arc and watch the point between the two end points of the arc.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button to place the third Arc point.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\clicksnap3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 3.  Clicking and Snapping - Click Arc")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Snap Arc", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Arc (AR) tool.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button (Fig. 4).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to shape the Arc and watch the point between the two end points of the arc.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button to place the third Arc point.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\clicksnap4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 4.  Clicking and Snapping - Snap Arc")
        ' Only the final figure's divider depends on gbPrintDoc. Nearly every lesson ends with
        ' this same conditional, so printed pages get a separator after the last figure and
        ' on-screen pages do not.
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Single-list lesson with one figure (5). Its H2 is written in every mode, unlike the gated H2
    ''' in CAD1ClickSnap.
    ''' </summary>
    Friend Sub CAD2DirectDistance(ByRef sBodyText As String)
        InsertHelpH2("Draw Line by Distance", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' First lesson whose list opens the tutorial pattern file from EXAMPLES. Most later lists
        ' repeat this step as their first item.
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or <span class=""txt-dkgreenbold"">SNAP</span> to place the start point of the line (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor in the direction you want the line to go.", sBodyText)
        AppendNumberedListItemHTML("Type the distance on the keyboard.", sBodyText)
        AppendNumberedListItemHTML("Watch the <span class=""txt-dkgraybold"">COMMAND LINE</span> to see the distance entered.", sBodyText)
        AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">ENTER</span> to place the end point of the line the exact distance entered.", sBodyText)
        ' Closing step that clears the screen without saving. It pairs with the opening step, and
        ' most later lists end with the same item.
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\drawdistance.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Direct Distance Entry")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Selection lesson: an explanation row, one list and two figures. The second caption has no
    ''' figure number, so numbering resumes at Figure 7 in CAD4Measure. The divider between the
    ''' figures is always written; the one after the second figure is written only in print mode.
    ''' </summary>
    Friend Sub CAD3Select(ByRef sBodyText As String)
        InsertHelpH2("Selecting Objects", sBodyText)
        ' The explanation row is built from two literals joined with & across a line continuation;
        ' the second carries the red span.
        InsertHelpRow("Objects must first be selected before you can perform any of the editing tools. " _
            & "When an object is selected, it will turn <span class=""txt-redbold"">RED</span>.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor to the <span class=""txt-dkbluebold"">CLICK</span> and above Box 1.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> down and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button and drag a green window around all of Box 1 (Fig. 6).  all the lines are selected and turn red.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down and drag a green window around half of Box 1.  Only those lines fully inside the green window are selected.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button on one line of Box 1. The selected segment turns red.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=""txt-dkgraybold"">SHIFT </span> key down and <span class=""txt-dkbluebold"">CLICK</span> to select additional lines.", sBodyText)
        AppendNumberedListItemHTML("To deselect a selected line, hold <span class=""txt-dkgraybold"">SHIFT </span> key down and <span class=""txt-dkbluebold"">CLICK</span> on the line you want to deselect.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\select1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 6.  Dragging a Selection Window")
        ' This divider separates the lesson's two pictures in both modes. A divider between
        ' figures inside a lesson is never conditional in this module; only the trailing one is.
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\select2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Selected in Red")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Two H3 sections, command-line measuring and the tape measure. Each has a full list that
    ''' reopens the file, followed by its figure (7 and 8). An unconditional divider separates the
    ''' sections, and the print-only divider ends the lesson.
    ''' </summary>
    Friend Sub CAD4Measure(ByRef sBodyText As String)
        InsertHelpH2("Measuring Objects", sBodyText)
        InsertHelpH3("Command Line Measuring", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select a line.", sBodyText)
        AppendNumberedListItemHTML("Look at the <span class=""txt-dkgraybold"">COMMAND LINE</span> (Fig. 7).  The length of the segment is displayed.", sBodyText)
        AppendNumberedListItemHTML("Select several lines and arcs.", sBodyText)
        AppendNumberedListItemHTML("The combined length of all the selected objects is displayed on the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\measure1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 7.  Command Line Measuring")
        InsertHelpImageDivider(sBodyText)


        ' The tape measure list reopens the file even though the first section ended by clearing
        ' the screen, so this section can be followed independently of the first.
        InsertHelpH3("Tape Measure", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Tape Measure (TM)</span> tool.  The docker window appears (Fig. 8).  You may drag the Tape Measure screen to other locations on the screen if needed.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to select one line on Box 1.", sBodyText)
        AppendNumberedListItemHTML("Press the 1 button on the Tape Measure screen.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> to select one line of Box 2.", sBodyText)
        AppendNumberedListItemHTML("Press the 2 button on the Tape Measure screen.  You can now add or subtract the numbers.", sBodyText)
        AppendNumberedListItemHTML("You may also put a measurement in 1 and then multiply of divide by putting a number in 2.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\tapemeasure.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 8.  Tape Measure")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Two sections with two figures each (9 to 12): three unconditional dividers and one
    ''' print-only divider. The Zoom Window list has no open-file step. It continues from the
    ''' drawing left by the Zoom All list, which does not clear the screen, so the two lists must
    ''' stay in this order.
    ''' </summary>
    Friend Sub CAD5Zooms(ByRef sBodyText As String)
        InsertHelpH2("Zooms", sBodyText)
        InsertHelpH3("Zoom All", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Select All (SA)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the <span class=""txt-dkgreenbold"">RIGHT</span> until Boxes 2 and 4 are off the Screen (Fig. 9).", sBodyText)
        ' This step cites Fig. 10, the second image placed after this list. Both Zoom All figures
        ' follow the single list, in order 9 then 10.
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom All (ZA)</span> tool (Fig. 10).", sBodyText)
        AppendNumberedListItemHTML("All boxes move back into view.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\zoomall1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9.  Zoom All")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\zoomall2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10.  Zoom All")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Zoom Window", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Move the cursor to the top and <span class=""txt-dkbluebold"">CLICK</span> on Box 1.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom Window (ZW)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("Hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down and drag a green window down and to the <span class=""txt-dkgreenbold"">RIGHT</span> around Box 1 (Fig. 11).  Box 1 is now enlarged (Fig. 12).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom All (ZA)</span> tool to see the whole drawing on the screen.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\zoomwindow1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 11.  Zoom Window")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\zoomwindow2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 12.  Zoom Window")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Two lists, group and ungroup, written back to back with no figure between them. The lesson's
    ''' only figure, 13, is placed after the ungroup list, although a step in the group list cites
    ''' it. The ungroup list assumes the box grouped by the first list and has no open-file step, so
    ''' the order of the two lists matters.
    ''' </summary>
    Friend Sub CAD6Group(ByRef sBodyText As String)
        InsertHelpH2("Grouping Objects", sBodyText)
        InsertHelpH3("Group Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select all of Box 1 (Fig. 13).", sBodyText)
        ' The group list ends here without a clearing step; the drawing carries over into the
        ' ungroup list.
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Group Objects (Ctrl G)</span> tool.  The construction points are no longer visible indicating the box is now grouped.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpH3("Ungroup Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the grouped Box.  All the segments are selected at once.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">UnGroup (Ctrl U)</span> tool.  The construction points show on the screen again and the box is no longer grouped.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\group1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 13. Group Objects")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Like CAD1ClickSnap, this lesson writes its section H2 ("Transforming Objects") only outside
    ''' release mode. The intro row is one string joined from three literal pieces. The second
    ''' figure, "Aligned Objects", is unnumbered, so CAD8Copy resumes at Figure 15.
    ''' </summary>
    Friend Sub CAD7Align(ByRef sBodyText As String)
        If Not gbReleaseMode Then _
            InsertHelpH2("Transforming Objects", sBodyText)
        InsertHelpH3("Align Objects", sBodyText)
        InsertHelpRow("The <span class=""txt-dkgraybold"">Align</span> tool can be fun to learn.  " _
            & "The Align Tool requires you select one object or group of objects first.  The goal is to attach Box 2 to Box 1 so " _
            & "they are in horizontal numerical order.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 2 and choose the <span class=""txt-dkgraybold"">Align (AL)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.  The selected points are now touching (Fig. 14).", sBodyText)
        AppendNumberedListItemHTML("Practice this tool lining up the rest of the boxes across the screen.", sBodyText)
        ' This step asks the reader to reopen the file partway through the list, yet the final
        ' step still clears the screen as in other lessons.
        AppendNumberedListItemHTML("Clear the screen and open again and see if you can put them in order in a vertical line.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\align1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 14.  Align Objects")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\align2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Aligned Objects")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Starts at H3 with no H2 in any mode, so in the combined body it sits under whatever H2 was
    ''' written before it. Figures 15 and 16 follow the list, with a divider between them and a
    ''' print-only divider after them.
    ''' </summary>
    Friend Sub CAD8Copy(ByRef sBodyText As String)
        InsertHelpH3("Copy Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 1 (Fig. 15).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Copy Objects (CO)</span> tool.  A docker window will appear.", sBodyText)
        ' The copy count comes from the docker that opens at the previous step. The next steps
        ' place all copies with one drag or snap.
        AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the number of copies and press <span class=""txt-dkgraybold"">APPLY</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("Drag the cursor across the screen.  You will see the copies appear.", sBodyText)
        AppendNumberedListItemHTML("Release the <span class=""txt-dkbluebold"">CLICK</span> mouse button to place the new copies.", sBodyText)
        AppendNumberedListItemHTML("You may also <span class=""txt-dkgreenbold"">SNAP</span> to place the copies in a specific location.", sBodyText)
        AppendNumberedListItemHTML("All the copies will be exactly the same distance apart (Fig. 16).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\copy1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 15.  Copy Objects")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\copy2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 16.  Copy Objects")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Opens the "Editing Objects" section, gated on gbReleaseMode like CAD1ClickSnap and
    ''' CAD7Align. A one-row definition of the tool comes before the list. Figures 17 and 18 follow,
    ''' with the usual always-then-print-only dividers.
    ''' </summary>
    Friend Sub CAD9Intersect(ByRef sBodyText As String)
        If Not gbReleaseMode Then _
            InsertHelpH2("Editing Objects", sBodyText)
        InsertHelpH3("Intersect", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Intersect (IN) </span>lengthens or shortens lines to a selected location.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        ' Later steps refer back to the center line drawn here, so this step has to stay ahead of
        ' both Intersect steps.
        AppendNumberedListItemHTML("Draw a line across the center of the screen from edge to edge.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Intersect (IN)</span> tool and <span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical side of Box 1 (Fig. 17).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center line on the screen.  The <span class=""txt-dkgreenbold"">RIGHT</span> side of Box 1 lengthens to meet the center line.", sBodyText)
        AppendNumberedListItemHTML("Choose the Intersect (IN) tool and <span class=""txt-dkbluebold"">CLICK</span> on the center line to the <span class=""txt-dkgreenbold"">RIGHT</span> of the vertical line now extending from Box 1 (Fig. 18).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the vertical line extending down from Box 1.  The center line now ends at the vertical line of Box 1.", sBodyText)
        AppendNumberedListItemHTML("When shortening a line, always <span class=""txt-dkbluebold"">CLICK</span> on the part of the line you want to keep.  Then <span class=""txt-dkbluebold"">CLICK</span> on the crossing line to which you want it to shorten.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\intersect1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 17.  Intersect - Lengthen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\intersect2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 18.  Intersect - Shorten")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' H3-only lesson whose single list covers two tools, Locate Mid and then Locate Points.
    ''' Figures 19 and 20 follow, with a divider between them and a print-only divider after them.
    ''' </summary>
    Friend Sub CAD10Locate(ByRef sBodyText As String)
        InsertHelpH3("Locate Points", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select one side of Box 1 (Fig. 19).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Locate Mid (LM)</span> tool.  A point appears in the middle of the selected line.", sBodyText)
        ' This step depends on the midpoint tool used just before it and on the selection that
        ' Locate Points acts on next, so the three steps keep this order.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> a line from Box 1 to Box 2 and then select the line.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Locate Points (LP)</span> tool and <span class=""txt-dkgreenbold"">SNAP</span> to the end of the line you wish to measure from.  A docker window will appear (Fig. 20).", sBodyText)
        AppendNumberedListItemHTML("Choose Single Point, <span class=""txt-dkgraybold"">ENTER</span> the distance for the point and press <span class=""txt-dkgraybold"">APPLY</span>.", sBodyText)
        AppendNumberedListItemHTML("A point is placed the specified distance from the <span class=""txt-dkgreenbold"">SNAP</span> point.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\locate1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 19.  Locate Points")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\locate2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 20.  Locate Points")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' The simplest lesson layout: an H3, one list, one figure (21) and only the print-mode
    ''' divider.
    ''' </summary>
    Friend Sub CAD11Mirror(ByRef sBodyText As String)
        InsertHelpH3("Mirror Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 1.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Mirror (MI)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical line of Box 1.  A mirror image appears (Fig. 21).", sBodyText)
        AppendNumberedListItemHTML("The mirror line is removed from the drawing.", sBodyText)
        AppendNumberedListItemHTML("You may mirror to the left or right side or up and down.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\mirror1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 21. Mirror Objects")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Two H4 sub-sections, moving a shared point and moving one object's point. Each has a full
    ''' list that starts by reopening the file. Three figures (22 to 24) follow: dividers after the
    ''' first two in every mode, after the third only in print mode.
    ''' </summary>
    Friend Sub CAD12MovePoints(ByRef sBodyText As String)
        InsertHelpH3("Move Points", sBodyText)
        ' These H4 headings split the lesson under its H3, the same heading depth CAD1ClickSnap
        ' uses for its drills.
        InsertHelpH4("To move a point shared by more than one object:", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor to the desired location and <span class=""txt-dkbluebold"">CLICK</span> to move the point.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2 (Fig. 22).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor close to the upper <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 3.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to move the point.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The first figure is placed between the two sub-sections. The second sub-section's H4
        ' therefore follows a divider, not a list.
        sImageName = sImagePath & "introcad\movepoint1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 22.  Move Shared Points")
        InsertHelpImageDivider(sBodyText)
        InsertHelpH4("To move one point on one object:", sBodyText)
        ' The second list has no clearing step at its end, unlike the first list in this lesson.
        ' The lesson finishes with the figures that follow.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool from the Tools menu or top toolbar.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical line on Box 1 (Fig. 23).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 4 (Fig. 24).", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Both figures for the second sub-section come after its list. The list cites them as Fig.
        ' 23 and Fig. 24 in the same order.
        sImageName = sImagePath & "introcad\movepoint2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 23.  Move One Point")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\movepoint3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 24.  Move One Point")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Single list with one figure (25) and the print-only trailing divider.
    ''' </summary>
    Friend Sub CAD13Offset(ByRef sBodyText As String)
        InsertHelpH3("Offset Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> a line between Boxes 1 and 2.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Offset (OF)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the offset distance on the docker and press <span class=""txt-dkgraybold"">APPLY</span> (Fig. 25).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line and then <span class=""txt-dkbluebold"">CLICK</span> below the line to Offset a duplicate line.", sBodyText)
        ' "step 4" refers to the list position produced by the fourth AppendNumberedListItemHTML
        ' call in this list. Adding or removing an earlier item shifts the numbering without
        ' updating this text.
        AppendNumberedListItemHTML("Continue offsetting lines by pressing the <span class=""txt-dkgraybold"">SPACE BAR</span> and repeating step 4.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\offset.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 25.  Offset Objects")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Two H4 sub-sections, rotate by angle and rotate by units, each starting by reopening the
    ''' file. Figures 26 to 28 follow: dividers after 26 and 27 in every mode, after 28 only in
    ''' print mode.
    ''' </summary>
    Friend Sub CAD14Rotate(ByRef sBodyText As String)
        InsertHelpH3("Rotate Objects", sBodyText)
        InsertHelpH4("Rotate by Angle", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Drag a selection window around Box 3.  It should turn <span class=""txt-redbold"">RED</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Rotate by Angle (RA)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkbluebold"">CLICK</span> corner of Box 3.", sBodyText)
        AppendNumberedListItemHTML("Select 45 degrees on the Rotate by Angle box.", sBodyText)
        AppendNumberedListItemHTML("Press the <span class=""txt-dkgraybold"">APPLY</span> button and Box 3 will rotate (Fig. 26).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The first sub-section's figure closes it, followed by an unconditional divider before
        ' the second H4.
        sImageName = sImagePath & "introcad\rotateangle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 26. Rotate by Angle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Rotate by Units", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Draw a vertical line in the center of the screen and then select the line (Fig. 27).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Rotate by Units (RU)</span> tool and read the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the pivot point (the top of the line in this example).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the other end of the line.", sBodyText)
        ' The amount is typed by the reader; the text gives one value in both inch and centimetre
        ' units.
        AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the amount you want to pivot such as 4 inches (10 cm).", sBodyText)
        AppendNumberedListItemHTML("If you want the bottom point of the line to rotate to the <span class=""txt-dkgreenbold"">RIGHT</span>, select <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("If you want the bottom of the line to rotate to the <span class=""txt-dkbluebold"">CLICK</span>, select <span class=""txt-dkbluebold"">CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">APPLY</span> and the line rotates (Fig. 28).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\rotateunits1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 27. Rotate by Units")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\rotateunits2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 28. Rotate by Units")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' One list, figures 29 and 30, a divider between them and a print-only divider after them.
    ''' </summary>
    Friend Sub CAD15Scale(ByRef sBodyText As String)
        InsertHelpH3("Scale", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 3.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Scale (SZ)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("Choose Grow and check the Proportional Box", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the Horizontal and Vertical Distance to scale (Fig. 29).", sBodyText)
        AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">APPLY</span> and the selected objects get larger or smaller (Fig. 30).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The scale figures show the dialog first (29) and the result second (30), matching the
        ' order the list cites them.
        sImageName = sImagePath & "introcad\scale1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 29.  Scale")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\scale2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 30.  Scale")
        If gbPrintDoc Then _
            InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Last lesson; figures 31 and 32 end the module-wide figure sequence. Unlike the earlier
    ''' lessons, it calls InsertHelpImageDivider only between its two figures and not after the last
    ''' one, so in either mode its output ends directly on Figure 32.
    ''' </summary>
    Friend Sub CAD16Scissors(ByRef sBodyText As String)
        InsertHelpH3("Scissors", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Draw a line from Box 1 to Box 2 (Fig. 31).", sBodyText)
        AppendNumberedListItemHTML("Select the line and then choose <span class=""txt-dkgraybold"">Locate Midpoint (LM)</span>.", sBodyText)
        ' Each snap step that follows depends on the midpoint placed by the previous list item, so
        ' these steps keep their order.
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Scissors (BR)</span> and <span class=""txt-dkbluebold"">CLICK</span> on the line.  (The line will not turn red in Scissors).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint that was just placed.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint again and do not move the cursor.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line to select it.  It is now two segments instead of one broken exactly in the middle (Fig. 32).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The first figure, cited in the second step, shows the line before it is broken. The
        ' second figure, cited in the last break step, shows the result.
        sImageName = sImagePath & "introcad\scissors1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 31. Scissors")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\scissors2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 32. Scissors")
    End Sub

End Module
