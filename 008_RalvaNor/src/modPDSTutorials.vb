' Builds the HTML body of the Pattern Design help pages: three intro pages and sixteen CAD
' tutorial lessons. Each routine takes the page text as a ByRef string and passes it, in a fixed
' order, to the shared help-HTML helpers for headings, rows, numbered lists, notes, images and
' dividers, so the order of the calls sets the order of the content. Image files are located
' through the module's path fields, and the shared sImageName field is reassigned just before each
' image call. The global flags gbPrintDoc and gbReleaseMode turn some headings, notes and trailing
' dividers on or off.
#Region "Imports"

Imports DevExpress.XtraBars
#End Region

''' <summary>
''' Every member is Friend or Private and the module keeps no per-page state beyond sImageName.
''' Callers only pick a routine and supply the string that collects the page, so the routines are
''' independent and can be called in any order or on their own.
''' </summary>
Friend Module modPDSTutorials
    ''' <summary>
    ''' Holds the full path of the next image to show. Every routine assigns it on the line just
    ''' before each PlaceArticleImageBelow call, so no routine depends on a value left by an earlier
    ''' one. A new image call must set it first, or it would show whatever picture the previous call
    ''' used.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' A module-level ReadOnly initializer runs once, when the module's shared fields are first
    ''' initialized, so this captures modGlobals.gsSystemPath as it is at that moment. Later changes
    ''' to gsSystemPath do not reach it. The trailing backslash lets callers append a relative name
    ''' directly: with gsSystemPath equal to P, appending "introcad\clicksnap1.png" gives
    ''' P\Help\Images\Classes\introcad\clicksnap1.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = modGlobals.gsSystemPath & "\Help\Images\Classes\"
    ''' <summary>
    ''' Kept as a string, not a number, because it is passed as the second argument of every
    ''' CreateNumberedListRowHTML call in the module. Changing it here changes every numbered list
    ''' in these pages at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
#Region "Pattern Design Ebook"

#Region "Classes"
    ''' <summary>
    ''' Intro page for the classes list: a level-one heading, two text rows and a welcome picture.
    ''' It uses the modHelpHTML-qualified helpers and never checks either global flag, so the output
    ''' is the same in every mode.
    ''' </summary>
    Friend Sub PDSClassesIntro(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH1("Pattern Design Classes", sBodyText)
        modHelpHTML.InsertHelpRow("The list on the left displays beginning and advanced flat pattern making classes.  " &
                                      "These classes can be completed using the tools in the Pattern Design module.", sBodyText)
        modHelpHTML.InsertHelpRow("Please select a class from the list.", sBodyText)

        ' Builds the path from gsSystemPath at call time rather than from sImagePath. The picture
        ' is therefore taken from the Help\Images folder itself, not the Classes subfolder, and it
        ' follows any change made to gsSystemPath after the module was initialized.
        sImageName = gsSystemPath & "\Help\Images\CameoWelcome.png"
        ' Passes an empty caption, unlike the tutorial figures, so the welcome picture carries no
        ' figure number and does not take part in the numbering of the lesson figures.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub
#End Region

#Region "Projects Guide"
    ''' <summary>
    ''' Intro page for the projects guide. It has the same layout as the classes intro, with three
    ''' text rows in place of two, and it adds the same welcome picture through the same
    ''' gsSystemPath-based path.
    ''' </summary>
    Friend Sub ProjectsGuideIntro(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH1("Cameo Projects Guide", sBodyText)
        modHelpHTML.InsertHelpRow("The Cameo Projects Guide contains projects for each of the main Cameo components - Pattern Design, " &
                                  "Style Manager, Grading, Made to Fit, Line for Line, Marker Layout, and the Pattern Libraries.", sBodyText)
        modHelpHTML.InsertHelpRow("Please work through the projects in the order in which they are presented.  " &
                                      "The Cameo check list also provides a guide on how to proceed through the tutorials and projects.", sBodyText)
        modHelpHTML.InsertHelpRow("Videos for each project can be found on the Help Center Videos tab.", sBodyText)
        ' Same picture and same gsSystemPath-based path as the classes intro. Because the path is
        ' rebuilt here and not shared, renaming the file means editing both places.
        sImageName = gsSystemPath & "\Help\Images\CameoWelcome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' This heading is the last call the routine makes; the routine adds no entries beneath it.
        ' Anything placed under "Table of Contents" must come from whatever works with sBodyText
        ' after this routine returns.
        modHelpHTML.InsertHelpH1("Table of Contents", sBodyText)
    End Sub
#End Region

#Region "CAD Tutorials"
    ''' <summary>
    ''' Intro page for the CAD lessons. It is the only routine here that puts content, and not just
    ''' a divider, behind the gbPrintDoc flag, and it ends with a divider in both modes.
    ''' </summary>
    Friend Sub CADTutorialsIntro(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH1("Pattern Design Tutorials", sBodyText)
        ' The doubled quotes inside the literal are the Visual Basic escape for one quote
        ' character, so the text carries class="txt-dkgraybold" as a normal HTML attribute. Every
        ' span in this module uses the same escape.
        modHelpHTML.InsertHelpRow("The following lessons provide practice for the main CAD tools in the " &
                                      "Pattern Design module.  Use the files in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder to complete each lesson.", sBodyText)
        modHelpHTML.InsertHelpRow("Videos for each project can be found on the Help Center Videos tab.", sBodyText)

        ' When gbPrintDoc is False, the cross-reference note and the Help Guides picture are
        ' added; when it is True, both are left out and the routine goes straight from the video
        ' row to the divider.
        If Not gbPrintDoc Then
            modHelpHTML.InsertHelpNoteHTML("The Pattern Design tutorials can also be found in the Cameo Projects Guide.", sBodyText)
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
        End If

        ' Runs in both modes. The other routines add their final divider only when gbPrintDoc is
        ' True, but this one always ends with a divider, whether or not the optional picture above
        ' was added.
        InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' First lesson: four short exercises (Click Line, Snap Line, Click Arc, Snap Arc), each an H4
    ''' heading, optional explanatory rows, a numbered list and one figure. Figures 1 to 4 start the
    ''' figure numbering that runs through all the CAD lessons.
    ''' </summary>
    Friend Sub CAD1ClickSnap(ByRef sBodyText As String)
        ' The "Essential Concepts" H2 is added only when gbReleaseMode is False. With the flag
        ' True, the page starts at the H3 heading. CAD7Align and CAD9Intersect use the same switch
        ' for their own H2 headings.
        If Not gbReleaseMode Then InsertHelpH2("Essential Concepts", sBodyText)
        InsertHelpH3("Clicking and Snapping", sBodyText)

        InsertHelpH4("Click Line", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button when an exact location IS NOT required.", sBodyText)
        InsertHelpRow("To <span class=""txt-dkbluebold"">CLICK</span>, press down with the <span class=""txt-dkbluebold"">LEFT</span> mouse and then, <span class=""txt-dkgraybold"">without dragging the mouse</span>, let up the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        ' Each list follows the same pattern: CreateNumberedListRowHTML opens it with True and
        ' sColSpan, the AppendNumberedListItemHTML calls add the steps in order, and
        ' EndNumberedListRowHTML closes it. Image calls come only after the closing call, so a
        ' figure never sits inside a list.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Line (LI) command.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 1 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button (Fig. 1).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' sImagePath already ends with a backslash, so only the lesson subfolder and the file name
        ' are added. The caption's "Figure 1" matches the "(Fig. 1)" text in the third step above,
        ' and both are typed by hand.
        sImageName = sImagePath & "introcad\clicksnap1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 1.  Clicking and Snapping - Click Line")
        ' Dividers between the four exercises are always added. Only the divider after the last
        ' figure depends on gbPrintDoc, at the end of the routine.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Snap Line", sBodyText)
        InsertHelpRow("<span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button when an exact location or point on an object IS required.", sBodyText)
        InsertHelpRow("To <span class=""txt-dkgreenbold"">SNAP</span>, move the arrow cursor near the desired point and press down with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        InsertHelpRow("<span class=""txt-dkgraybold"">Without dragging the mouse</span>, let up the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        InsertHelpRow("You should see the arrow cursor jump to the nearest construction point or standard point.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose the Line (LI) tool.", sBodyText)
        AppendNumberedListItemHTML("Read the <span class=""txt-dkgraybold"">COMMAND LINE</span> for instructions.", sBodyText)
        AppendNumberedListItemHTML("Move the cursor inside Box 2 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button (Fig. 2).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor near Box 1 and <span class=""txt-dkgreenbold"">SNAP</span> with the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.", sBodyText)
        AppendNumberedListItemHTML("Watch the cursor attach to the nearest point (a corner of the box or the number in it).", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Figure numbers in captions and in the "(Fig. n)" step text are literals that run on from
        ' one routine to the next, up to Figure 32 in the Scissors lesson. Adding or removing a
        ' figure anywhere means renumbering every later caption and reference by hand.
        sImageName = sImagePath & "introcad\clicksnap2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 2.  Clicking and Snapping - Snap Line")
        InsertHelpImageDivider(sBodyText)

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

        ' When gbPrintDoc is True, a closing divider follows Figure 4; otherwise the routine ends
        ' right after the image. Most later lessons end with this same check.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' A single numbered list followed by Figure 5. Like most lessons after this one, the steps
    ''' begin by opening the example file and end by telling the reader to clear the screen without
    ''' saving.
    ''' </summary>
    Friend Sub CAD2DirectDistance(ByRef sBodyText As String)
        InsertHelpH2("Draw Line by Distance", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The FILE/OPEN step is repeated word for word in almost every lesson, and the closing
        ' FILE/NEW step in most of them. Each copy is a separate literal, so a change to the file
        ' or folder name must be made in every routine.
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or <span class=""txt-dkgreenbold"">SNAP</span> to place the start point of the line (Fig. 5).", sBodyText)
        AppendNumberedListItemHTML("Move the cursor in the direction you want the line to go.", sBodyText)
        AppendNumberedListItemHTML("Type the distance on the keyboard.", sBodyText)
        AppendNumberedListItemHTML("Watch the <span class=""txt-dkgraybold"">COMMAND LINE</span> to see the distance entered.", sBodyText)
        AppendNumberedListItemHTML("Press <span class=""txt-dkgraybold"">ENTER</span> to place the end point of the line the exact distance entered.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "introcad\drawdistance.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 5. Direct Distance Entry")

        ' Same closing rule as the other lessons: a trailing divider only in print mode.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Explains selection and shows two pictures: Figure 6 and an uncaptioned-number picture titled
    ''' "Objects Selected in Red". The second one uses no number, so the count of numbered figures
    ''' stays at 6 for this lesson.
    ''' </summary>
    Friend Sub CAD3Select(ByRef sBodyText As String)
        InsertHelpH2("Selecting Objects", sBodyText)
        ' The span class txt-redbold here is different from txt-dkredbold, which the lessons use
        ' for the "DO NOT save" warning. These are two separate class names, and the stylesheet
        ' must define both.
        InsertHelpRow("Objects must first be selected before you can perform any of the editing tools. When an object is selected, it will turn <span class=""txt-redbold"">RED</span>.", sBodyText)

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
        ' This divider between the two pictures is always added. Only the trailing divider after
        ' the second picture is tied to gbPrintDoc.
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "introcad\select2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Selected in Red")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Two exercises under H3 headings, command-line measuring and the Tape Measure, each with its
    ''' own list and figure (7 and 8). The second list repeats the FILE/OPEN step, so each part can
    ''' be followed without the first.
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
        ' Separates the first exercise's figure from the second exercise's heading. It runs in
        ' both modes.
        InsertHelpImageDivider(sBodyText)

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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Zoom All and Zoom Window, each with two figures, using Figures 9 to 12. Unlike the Zoom All
    ''' list, the Zoom Window list does not reopen the example file; it continues on the drawing
    ''' left by the first exercise.
    ''' </summary>
    Friend Sub CAD5Zooms(ByRef sBodyText As String)
        InsertHelpH2("Zooms", sBodyText)

        InsertHelpH3("Zoom All", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Select All (SA)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">CLICK</span> mouse button down.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse to the <span class=""txt-dkgreenbold"">RIGHT</span> until Boxes 2 and 4 are off the Screen (Fig. 9).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Zoom All (ZA)</span> tool (Fig. 10).", sBodyText)
        AppendNumberedListItemHTML("All boxes move back into view.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\zoomall1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 9.  Zoom All")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "introcad\zoomall2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 10.  Zoom All")
        ' This divider sits between the second Zoom All picture and the Zoom Window heading, so
        ' every figure in the lesson except the last is always followed by a divider.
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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Group and ungroup, written as two numbered lists one after the other with no picture or
    ''' divider between them. The only figure, Figure 13, comes after both lists, although it is
    ''' cited in the first one.
    ''' </summary>
    Friend Sub CAD6Group(ByRef sBodyText As String)
        InsertHelpH2("Grouping Objects", sBodyText)

        InsertHelpH3("Group Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select all of Box 1 (Fig. 13).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Group Objects (Ctrl G)</span> tool.  The construction points are no longer visible indicating the box is now grouped.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The second list continues on the grouped box from the first list and does not reopen the
        ' file. Its steps depend on the grouping step before them.
        InsertHelpH3("Ungroup Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the grouped Box.  All the segments are selected at once.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">UnGroup (Ctrl U)</span> tool.  The construction points show on the screen again and the box is no longer grouped.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' This lesson's trailing divider is also tied to gbPrintDoc, so in normal mode the page
        ' ends right after Figure 13.
        sImageName = sImagePath & "introcad\group1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 13. Group Objects")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Align lesson. Its H2 "Transforming Objects" is added only when gbReleaseMode is False, the
    ''' same switch used by CAD1ClickSnap and CAD9Intersect. It shows Figure 14 and a second,
    ''' unnumbered "Aligned Objects" picture.
    ''' </summary>
    Friend Sub CAD7Align(ByRef sBodyText As String)
        If Not gbReleaseMode Then InsertHelpH2("Transforming Objects", sBodyText)

        InsertHelpH3("Align Objects", sBodyText)
        InsertHelpRow("The <span class=""txt-dkgraybold"">Align</span> tool can be fun to learn.  The Align Tool requires you " &
                          "select one object or group of objects first.  The goal is to attach Box 2 to Box 1 so they are in horizontal numerical order.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 2 and choose the <span class=""txt-dkgraybold"">Align (AL)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkbluebold"">CLICK</span> corner of Box 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the bottom <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.  The selected points are now touching (Fig. 14).", sBodyText)
        AppendNumberedListItemHTML("Practice this tool lining up the rest of the boxes across the screen.", sBodyText)
        AppendNumberedListItemHTML("Clear the screen and open again and see if you can put them in order in a vertical line.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\align1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 14.  Align Objects")
        InsertHelpImageDivider(sBodyText)
        ' The second picture has a caption without a figure number, so the next lesson's first
        ' figure continues at 15.
        sImageName = sImagePath & "introcad\align2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Aligned Objects")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Copy lesson with Figures 15 and 16. It begins at an H3 heading with no H2 of its own, in
    ''' either mode.
    ''' </summary>
    Friend Sub CAD8Copy(ByRef sBodyText As String)
        InsertHelpH3("Copy Objects", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select Box 1 (Fig. 15).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Copy Objects (CO)</span> tool.  A docker window will appear.", sBodyText)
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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Intersect lesson with Figures 17 and 18. The "Editing Objects" H2 is added only when
    ''' gbReleaseMode is False; with it True, the page starts at the Intersect H3.
    ''' </summary>
    Friend Sub CAD9Intersect(ByRef sBodyText As String)
        If Not gbReleaseMode Then InsertHelpH2("Editing Objects", sBodyText)

        InsertHelpH3("Intersect", sBodyText)
        ' A plain explanatory row set before the numbered list, so the tool summary appears above
        ' the steps, not as one of them.
        InsertHelpRow("<span class=""txt-dkgraybold"">Intersect (IN) </span>lengthens or shortens lines to a selected location.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Draw a line across the center of the screen from edge to edge.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Intersect (IN)</span> tool and <span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical side of Box 1 (Fig. 17).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center line on the screen.  The <span class=""txt-dkgreenbold"">RIGHT</span> side of Box 1 lengthens to meet the center line.", sBodyText)
        AppendNumberedListItemHTML("Choose the Intersect (IN) tool and <span class=""txt-dkbluebold"">CLICK</span> on the center line to the <span class=""txt-dkgreenbold"">RIGHT</span> of the vertical line now extending from Box 1 (Fig. 18).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the vertical line extending down from Box 1.  The center line now ends at the vertical line of Box 1.", sBodyText)
        ' This item states a general rule inside the numbered steps, so it is numbered like an
        ' action. Moving it shifts the number of every step after it.
        AppendNumberedListItemHTML("When shortening a line, always <span class=""txt-dkbluebold"">CLICK</span> on the part of the line you want to keep.  Then <span class=""txt-dkbluebold"">CLICK</span> on the crossing line to which you want it to shorten.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "introcad\intersect1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 17.  Intersect - Lengthen")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "introcad\intersect2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 18.  Intersect - Shorten")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Locate Mid and Locate Points in one list, with Figures 19 and 20 after it. Both figures are
    ''' cited from the list, and an always-on divider separates them.
    ''' </summary>
    Friend Sub CAD10Locate(ByRef sBodyText As String)
        InsertHelpH3("Locate Points", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Select one side of Box 1 (Fig. 19).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Locate Mid (LM)</span> tool.  A point appears in the middle of the selected line.", sBodyText)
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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Mirror lesson with a single figure, Figure 21, after the list. Like most lessons, it adds a
    ''' closing divider only in print mode.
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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Two exercises under H4 headings, moving a shared point and moving one point of one object.
    ''' They use Figures 22 to 24, and each exercise reopens the example file.
    ''' </summary>
    Friend Sub CAD12MovePoints(ByRef sBodyText As String)
        InsertHelpH3("Move Points", sBodyText)

        ' H4 is used here because the lesson's own title is H3, keeping the two exercises one
        ' level below it. CAD1ClickSnap and CAD14Rotate use the same nesting.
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
        sImageName = sImagePath & "introcad\movepoint1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 22.  Move Shared Points")
        ' Always-on divider between the first exercise's figure and the second exercise's heading.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("To move one point on one object:", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Move Point (MP)</span> tool from the Tools menu or top toolbar.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the <span class=""txt-dkgreenbold"">RIGHT</span> vertical line on Box 1 (Fig. 23).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the lower <span class=""txt-dkgreenbold"">RIGHT</span> corner of Box 1.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the top <span class=""txt-dkbluebold"">CLICK</span> corner of Box 4 (Fig. 24).", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\movepoint2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 23.  Move One Point")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "introcad\movepoint3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 24.  Move One Point")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Offset lesson with one list and Figure 25. The lesson depends on a line the reader draws in
    ''' its second step.
    ''' </summary>
    Friend Sub CAD13Offset(ByRef sBodyText As String)
        InsertHelpH3("Offset Objects", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> a line between Boxes 1 and 2.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Offset (OF)</span> tool.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgraybold"">ENTER</span> the offset distance on the docker and press <span class=""txt-dkgraybold"">APPLY</span> (Fig. 25).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line and then <span class=""txt-dkbluebold"">CLICK</span> below the line to Offset a duplicate line.", sBodyText)
        ' The text cites "step 4" by number. That number matches the reader's view only while the
        ' list items before it stay in the same order and count, so inserting or removing an item
        ' above it means changing this text too.
        AppendNumberedListItemHTML("Continue offsetting lines by pressing the <span class=""txt-dkgraybold"">SPACE BAR</span> and repeating step 4.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "introcad\offset.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 25.  Offset Objects")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Rotate by Angle and Rotate by Units as two H4 exercises, with Figures 26 to 28. Each
    ''' exercise reopens the example file, so it can be followed on its own.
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

        sImageName = sImagePath & "introcad\rotateangle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 26. Rotate by Angle")
        ' Separates the Rotate by Angle figure from the Rotate by Units heading in both modes.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Rotate by Units", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Draw a vertical line in the center of the screen and then select the line (Fig. 27).", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Rotate by Units (RU)</span> tool and read the <span class=""txt-dkgraybold"">COMMAND LINE</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the pivot point (the top of the line in this example).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the other end of the line.", sBodyText)
        ' The example amount gives both unit systems in one sentence, so the text reads correctly
        ' whichever unit the reader uses. It is fixed text and does not change with any program
        ' setting.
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

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Scale lesson with one list and two figures, 29 and 30. There is an always-on divider between
    ''' them and a print-only divider at the end.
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

        sImageName = sImagePath & "introcad\scale1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 29.  Scale")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "introcad\scale2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 30.  Scale")

        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
    ''' <summary>
    ''' Last lesson, Scissors, with Figures 31 and 32, the end of the figure numbering that began in
    ''' CAD1ClickSnap. Its steps rely on the Locate Midpoint tool taught in CAD10Locate.
    ''' </summary>
    Friend Sub CAD16Scissors(ByRef sBodyText As String)
        InsertHelpH3("Scissors", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/OPEN (FO)</span> and open <span class=""txt-dkgraybold"">PDSTUTORIAL.PAT</span> in the <span class=""txt-dkgraybold"">EXAMPLES</span> folder.", sBodyText)
        AppendNumberedListItemHTML("Draw a line from Box 1 to Box 2 (Fig. 31).", sBodyText)
        AppendNumberedListItemHTML("Select the line and then choose <span class=""txt-dkgraybold"">Locate Midpoint (LM)</span>.", sBodyText)
        AppendNumberedListItemHTML("Choose the <span class=""txt-dkgraybold"">Scissors (BR)</span> and <span class=""txt-dkbluebold"">CLICK</span> on the line.  (The line will not turn red in Scissors).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint that was just placed.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the midpoint again and do not move the cursor.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line to select it.  It is now two segments instead of one broken exactly in the middle (Fig. 32).", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkgraybold"">FILE/NEW (Ctrl-N)</span> and clear the drawing screen when finished.  <span class=""txt-dkredbold"">DO NOT save the file.</span>", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "introcad\scissors1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 31. Scissors")
        ' Divider between the two Scissors figures, added in both modes.
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "introcad\scissors2.png"
        ' The routine ends with this image call. Unlike the other lessons, it has no gbPrintDoc
        ' check after it, so no trailing divider is added in either mode.
        PlaceArticleImageBelow(sBodyText, sImageName, "Figure 32. Scissors")
    End Sub
#End Region

#End Region
End Module
