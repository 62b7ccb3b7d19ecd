' Builds the Pattern Design chapter of the help book as HTML text, one section per Friend Sub.
' Each sub hands headings, paragraphs, bullet and numbered lists, notes and captioned screenshots
' to helper routines that all work on the caller's sBodyText. Each sub passes its ByRef string
' straight through, so the order of calls inside a sub is the order in which that section's pieces
' are handed over. The subs share a fixed image folder prefix, a fixed list column span and one
' scratch variable for the current image path. Every list is opened, filled and closed before the
' next heading, paragraph, note or image is added, and only PDSIntro reads gbPrintDoc.
Option Strict Off
Option Explicit On

''' <summary>
''' Because this is a Module, its members are implicitly Shared and need no instance. The subs are
''' Friend, so code elsewhere in the same assembly can call them by name. Option Strict Off above
''' lets this file rely on implicit narrowing conversions and late binding. Option Explicit On still
''' requires a declaration for every variable, so sImageName has to be declared below before the
''' subs can assign it.
''' </summary>
Module PDSBook
    ''' <summary>
    ''' Absolute folder for help screenshots, built once when the module's shared fields are
    ''' initialized. The concatenation reads gsSystemPath only at that moment, so gsSystemPath must
    ''' already hold its final value before any sub here first runs, and a later change to it is
    ''' never seen. The trailing backslash is why every relative name below starts without one:
    ''' "learning\pds\nav\navpds.png" becomes gsSystemPath followed by
    ''' "\Help\Images\learning\pds\nav\navpds.png".
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span handed, as text, to every CreateBulletListRowHTML and CreateNumberedListRowHTML
    ''' call in the module. All lists in every section therefore share one setting, and changing
    ''' this single value changes all of them together. It is ReadOnly, so no sub can alter it for
    ''' one section only; a section that needed a different span would have to pass its own value
    ''' instead of this field.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Scratch holder for the full path of the screenshot about to be placed. Dim at module level
    ''' makes it Private and shared by all subs. Every PlaceArticleImageBelow call in the module is
    ''' preceded by an assignment to it in the same sub, so no section ever places a path left over
    ''' from another section or from an earlier call.
    ''' </summary>
    Dim sImageName As String

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-INTRO - Introduction to Cameo
    '*
    '******************************************************************************************************
    Friend Sub PDSIntro(ByRef sBodyText As String)

        ' Only the introduction can open with the chapter-level H1, and only when gbPrintDoc is
        ' set; on screen the section starts at its H2. The flag is read again at the end of this
        ' sub for the closing divider. This sub never assigns gbPrintDoc, so both print-only
        ' pieces are written together or both are left out, provided nothing else changes the flag
        ' while the section is being built.
        If gbPrintDoc Then InsertHelpH1("Chapter 4: Pattern Design", sBodyText)
        InsertHelpH2("Introduction to CAD?", sBodyText)

        ' Heading levels jump from H2 straight to H4 here, while the other sections use H3 for
        ' their main topics. The level is fixed by which helper is called, not by the text, so
        ' changing a heading's rank means calling a different Insert helper rather than editing
        ' the string.
        InsertHelpH4("What is a CAD program and why should you care?", sBodyText)

        InsertHelpRow("The Cameo Pattern Design module and the Line for Line Editor are CAD or computer-aided design programs.  CAD programs use math to draw objects such as lines and arcs and editing tools such as copy, mirror, and rotate.  For this reason, you can draft and edit extremely accurate sewing patterns with the tools found in CAD programs.", sBodyText)

        ' Opens a bullet list row; the AppendBulletItemHTMLArrow calls that follow add its items
        ' and EndBulletListRowHTML closes it. Every bullet list in the module keeps this open,
        ' append, close order, and nothing but items is written between the open and the close.
        ' Each list is therefore finished before the next paragraph or image, and moving a row or
        ' image between these calls would put it inside the list.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called once per item, not once per list, so each bullet receives
        ' whatever that function returns at the moment of its own call. It is written without
        ' parentheses, which VB allows when a member is invoked with no arguments.
        AppendBulletItemHTMLArrow(GetArrowColor, "With Cameo, you can create virtually any two-dimensional sewing pattern that you wish to learn how to make using flat pattern techniques such as dart transfer, slash and spread, and slash and pivot.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The CAD drawing and editing tools take the place of your paper, pencil, scissors, and ruler and create extremely accurate patterns in a fraction of the time it takes to draft them on paper.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Creating patterns in a CAD program allows you to create a library of mix and match parts that can be reused endlessly.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' First screenshot of the chapter; the name resolves to
        ' gsSystemPath\Help\Images\homescreens\pdshome.png. + between two Strings concatenates
        ' exactly like &. Under Option Strict Off, though, + tries numeric addition when an
        ' operand is not a String, so & is the surer operator if either part ever changes type.
        sImageName = sImagePath + "homescreens\pdshome.png"
        ' PlaceArticleImageBelow takes sBodyText first, then the path, then the caption, the
        ' reverse of the Insert and Append helpers, which take the text first and sBodyText last.
        ' Path and caption are both Strings, so swapping them still compiles, and the argument
        ' order has to be checked by eye.
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design Home Screen")
        ' Within each sub, every screenshot except the last is followed by a divider, and the last
        ' one ends the sub with nothing after it. PDSIntro is the one exception, and only when
        ' printing. Keeping this pattern means that inserting a new image at the end of a section
        ' also requires adding a divider after the image that used to be last.
        InsertHelpImageDivider(sBodyText)

        ' The trailing dots are literal text. The list below finishes this sentence: its items
        ' start in lower case and the last begins with "and". Adding, removing or reordering items
        ' therefore means rewording their neighbours as well.
        InsertHelpRow("You can also ...", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "digitize or trace existing paper patterns including patterns for historical garments", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "edit and fine tune patterns draped on dress forms", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "and create flat sketches and technical drawings.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("Learning a CAD program can be quite intimidating at first especially when that blank drawing screen is staring at you.  CAD programs are not intuitive and quite different from how we draft and edit patterns on paper.  But the speed and accuracy with which you can create patterns  makes them worth the effort and crucial in the fashion industry today.", sBodyText)
        InsertHelpRow("This Introduction to CAD class will provide an overview of the most common tools found in CAD programs and introduce you to specific tools for creating and editing sewing patterns.", sBodyText)

        ' Doubled quotes inside a VB string literal produce one quote character, so the HTML
        ' handed over reads class="txt-dkbluebold". The class name has to match a style wherever
        ' this HTML is displayed; this module only names the classes and defines none of them.
        InsertHelpRow("Just remember that we have totally <span class=""txt-dkbluebold"">FREE</span> technical support and will be happy to answer any questions.", sBodyText)

        ' Three menu screenshots in a row with no text between them, so the dividers are the only
        ' separation. Their order here is the order the reader sees: Design, Tools, Transform.
        sImageName = sImagePath + "learning\pds\IntroDesign.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Design Menu")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\IntroTools.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Tools Menu")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\IntroTransform.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Transform Menu")

        ' Print-only closing divider. On screen the last image ends the section like the last
        ' image of every other sub. A printed run gets a divider after it, paired with the
        ' print-only H1 at the top.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-NAVIGATION - Navigating the Pattern Design Screen
    '*
    '******************************************************************************************************
    Friend Sub PDSNavigationBook(ByRef sBodyText As String)

        ' Starts directly at H2 with no H1, even when printing. Only PDSIntro writes the chapter
        ' heading, so the chapter title leads a printed run only if PDSIntro is the first of these
        ' subs called.
        InsertHelpH2("Navigating Pattern Design", sBodyText)

        InsertHelpH3("Pattern Design Screen", sBodyText)

        ' Six items in one list. Several of them refer back to the drop-down menus and toolbars
        ' named in the first item, so that item should stay first.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Pattern Design screen consists of several drop-down menus across the top of the screen, a top and side toolbar, a command line, a drawing area, and a status bar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "All commands can be accessed in the drop-down menus.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can also access each command from the top and side toolbars.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As you move the cursor slowly over each button, the name of the command will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As a shortcut, you can also start a command by typing its two letter command code.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Each command code can be found in the drop-down menu next to command or on the command reference card found on the Help screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The navigation screenshots live under learning\pds\nav. navstatusbar.png from this
        ' folder is placed again by PDSObjects, so renaming or moving that file affects both
        ' sections.
        sImageName = sImagePath + "learning\pds\nav\navdropdownmenus.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drop-down Menus")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navpds.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Top and Side Toolbars")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navdrawingarea.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drawing Area")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Selecting a Command", sBodyText)

        ' The sentence promises exactly three ways, and the list that follows has exactly three
        ' items. If a way is added or dropped, the count in this row must change with the list.
        InsertHelpRow("There are three ways to select a command:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The drop-down menus.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The top and side toolbars.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The two-letter keystroke combination.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots close the command-selection topic, and each is followed by a divider
        ' because more topics come after it in this section.
        sImageName = sImagePath + "learning\pds\nav\navtwolettercmds.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Two Letter Command Codes")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navcommands.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Selecting Commands")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Status Bar", sBodyText)

        InsertHelpRow("The status bar at the bottom of the screen displays the current drawing name, and the global settings for object color, style, and width.", sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navstatusbar.png"
        ' The caption repeats the three settings named in the row above, in the same order: color,
        ' style, width.
        PlaceArticleImageBelow(sBodyText, sImageName, "Status Bar - Object Color, Object Style, Object Width")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Command Line", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each item opens and closes its spans inside the same string. Items are handed over one
        ' at a time, so a tag left open in one string would run on into whatever the builders
        ' write next.
        AppendBulletItemHTMLArrow(GetArrowColor, "Once a command has been selected, instructions for using the command will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> located near the top <span class=""txt-dkbluebold"">LEFT</span> corner of the drawing screen just below the top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">COMMAND LINE</span> will guide you through using all the commands.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Following the instructions that appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> is crucial to the accurate execution of each command.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navcommandline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Command Line")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Dockers", sBodyText)

        InsertHelpRow("Docker screens will appear when more information is needed for the chosen command.  Press the X in the upper right corner of the docker screen to close the docker, when necessary.", sBodyText)

        sImageName = sImagePath + "learning\pds\nav\navdockers.png"
        ' Last image of the section, so no divider follows it; the blank lines before End Sub add
        ' nothing to the output.
        PlaceArticleImageBelow(sBodyText, sImageName, "Dockers")


    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-CONCEPTS - Essential Concepts Exercises
    '*
    '******************************************************************************************************
    Friend Sub PDSConcepts(ByRef sBodyText As String)

        ' Like the other sections after the introduction, this sub reads only sImagePath, sColSpan
        ' and its own assignments to sImageName from module state, so it can be produced on its
        ' own in any order relative to the other subs.
        InsertHelpH2("Essential Concepts", sBodyText)

        InsertHelpRow("This section describes the concepts and terms most essential to the successful use of Pattern Design.", sBodyText)

        InsertHelpH3("Clicking versus Snapping", sBodyText)

        ' Colour classes carry meaning through much of the module: txt-dkbluebold marks CLICK and
        ' most keys, txt-dkgreenbold marks SNAP, and txt-dkredbold marks emphasised cautions. This
        ' paragraph tells readers that the two actions differ, so reusing a class for a different
        ' meaning would blur the distinction the text depends on.
        InsertHelpRow("The <span class=""txt-dkredbold"">most important skill</span> to master when learning to use Pattern Design is <span class=""txt-dkbluebold"">CLICKING</span> and <span class=""txt-dkgreenbold"">SNAPPING</span>. Some commands require <span class=""txt-dkbluebold"">CLICKING</span> on an object or anywhere inside the drawing screen and other commands require <span class=""txt-dkgreenbold"">SNAPPING</span> to an existing point on the screen.  <span class=""txt-dkbluebold"">It is critical that these instructions be followed every time.</span>", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">CLICKING</span> is indicated when the program needs input but finding an exact point is not critical.", sBodyText)
        InsertHelpRow("<span class=""txt-dkgreenbold"">SNAPPING</span> is indicated when an exact location or point is required to execute the command correctly.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To <span class=""txt-dkbluebold"">CLICK</span>, press down on the <span class=""txt-dkbluebold"">LEFT</span> mouse button and then, without dragging the mouse, let up the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To <span class=""txt-dkgreenbold"">SNAP</span>, move the cursor near the object or point and press down on the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button and then let up the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.  The <span class=""txt-dkgreenbold"">RIGHT</span> mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the <span class=""txt-dkbluebold"">COMMAND LINE</span> for instructions on when to <span class=""txt-dkbluebold"">CLICK</span> and when to <span class=""txt-dkgreenbold"">SNAP</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' clicksnap2.png is placed before clicksnap.png. The file names do not follow the display
        ' order, so the order is set only by these calls.
        sImageName = sImagePath + "learning\pds\concepts\clicksnap2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mouse Buttons")
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath + "learning\pds\concepts\clicksnap.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Click/Snap on Command Line")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Point Types", sBodyText)

        InsertHelpRow("Pattern Design uses two different point types to aid in the editing process – <span class=""txt-dkbluebold"">CONSTRUCTION</span> points and <span class=""txt-dkbluebold"">STANDARD</span> points.", sBodyText)

        InsertHelpH4("Construction Points", sBodyText)

        ' Inside the literal, ""x"" yields "x" with its quote marks in the help text. In HTML text
        ' content a plain quote needs no entity, unlike a literal <, > or &.
        InsertHelpRow("<span class=""txt-dkbluebold"">CONSTRUCTION</span> points appear as a tiny ""x"" on each object and do not print.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Moving <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will change the shape or the location of the object on the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">CONSTRUCTION</span> points cannot be deleted without deleting the object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The display of the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points can be turned off and on under the Utilities menu.", sBodyText)
        ' One long item lists the construction points of every object type. Splitting it into
        ' several items would change the list from five bullets to more, and each new item would
        ' need its own AppendBulletItemHTMLArrow call.
        AppendBulletItemHTMLArrow(GetArrowColor, "They mark the start point and end point of each line; the start point, mid point, and end point of each arc, the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\concepts\cp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Construction Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Standard Points", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">STANDARD</span> points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Just like lines, arcs, circles, and rectangles, <span class=""txt-dkbluebold"">STANDARD</span> points can be moved separately and deleted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "These points will appear as a small cross shape and can be printed and plotted.", sBodyText)
        ' The double space before the span is kept in the string. In normal HTML text, runs of
        ' spaces collapse to one when displayed.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Locate Points and Locate Mid Point tools place  <span class=""txt-dkbluebold"">STANDARD</span> points on the screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\concepts\sp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Standard Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Direct Distance Entry", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry allows you to draw, edit, and move objects to exact dimensions or locations.  To draw a line of a specific length using <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Line (LI) from the Create menu and <span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Drag the mouse in the direction to draw the line.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "On the keyboard, type the desired length of the line and press <span class=""txt-dkbluebold"">ENTER</span>.  The length entered will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> and the line will be drawn the specified length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry will work the same way for moving objects specific distances.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Watch the <span class=""txt-dkbluebold"">COMMAND LINE</span> for <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry prompts in other tools.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The two direct-distance screenshots follow each other directly; the second caption
        ' describes typing the distance, so they read as consecutive stages of the steps above.
        sImageName = sImagePath + "learning\pds\concepts\directdistance1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Direct Distance on the Command Line")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\pds\concepts\directdistance2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Type Distance on Command Line")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Special Keys", sBodyText)

        ' Five keys go into the list that follows. SHIFT and CTRL come after the keyboard image as
        ' separate rows, each with its own list, so the keys are split across three lists and one
        ' image.
        InsertHelpRow("There are several keys on the keyboard that have special functions.  These keys are listed below.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">ENTER KEY:</span> Press the <span class=""txt-dkbluebold"">ENTER</span> key to complete <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry or when prompted on the <span class=""txt-dkbluebold"">COMMAND LINE</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SPACE BAR:</span> To speed the editing process, press the <span class=""txt-dkbluebold"">SPACE BAR</span> to repeat the last command.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">ESCAPE KEY:</span> Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to indicate completion of a task or to abort a command.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">DELETE KEY:</span> Select objects to be erased and press the <span class=""txt-dkbluebold"">DELETE</span> key to remove them from the drawing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">ALT KEY:</span> To PAN the screen, press the <span class=""txt-dkbluebold"">ALT</span> key, <span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">LEFT</span> mouse button down, and drag the mouse in the direction you wish to move the screen.  Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to end Pan.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\concepts\keyboard.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Special Keys")
        InsertHelpImageDivider(sBodyText)


        ' This key gets its own row and list, so its sub-points sit under it rather than inside
        ' the special-keys list above. The CTRL key below follows the same layout.
        InsertHelpRow("<span class=""txt-dkbluebold"">SHIFT KEY</span>: The <span class=""txt-dkbluebold"">SHIFT</span> key is used to build selection sets.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down and <span class=""txt-dkbluebold"">CLICK</span> on an object one at a time to SELECT or DESELECT it.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Objects will turn <span class=""txt-redbold"">RED</span> as they become selected.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Objects MUST BE SELECTED before they can be edited.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\concepts\shiftkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select - Shift Key")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">CTRL KEY</span>:  Hold the <span class=""txt-dkbluebold"">CTRL</span> key down to draw a perfectly straight line.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">CTRL</span> key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical.", sBodyText)
        ' The doubled quotes around trap angle produce visible quote marks in the output and do
        ' not end the VB literal.
        AppendBulletItemHTMLArrow(GetArrowColor, "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
        ' The doubled quotes just outside the span tag produce visible quote marks around SNAP,
        ' while those inside the tag become the attribute quotes. Both come from the same ""
        ' escape, so removing one pair changes the text or the markup depending on which pair it
        ' is.
        AppendBulletItemHTMLArrow(GetArrowColor, "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""<span class=""txt-dkgreenbold"">SNAP</span>"" exactly horizontal or vertical.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Release the <span class=""txt-dkbluebold"">CTRL</span> key to <span class=""txt-dkbluebold"">CLICK</span> to place a point or <span class=""txt-dkbluebold"">ENTER</span> a distance.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\concepts\controlkey.png"
        ' Last image of the section, so it is placed without a following divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Ortho Mode - Control Key")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-FOLDERS - Managing Files and Program Folders
    '*
    '******************************************************************************************************
    Friend Sub PDSFolders(ByRef sBodyText As String)

        ' Unlike most sections, this one takes its images from sysmgr, pds\menus and pds\tools
        ' rather than learning\pds. It depends on those folders existing under the same image
        ' root.
        InsertHelpH2("Managing Files", sBodyText)

        InsertHelpRow("This section provides details on opening and saving files and the program folders found in the Windows File Manager.  Program folders in Windows File Manager are used to organize Pattern Design files.", sBodyText)

        InsertHelpH3("Program Folders", sBodyText)

        InsertHelpRow("During the software installation process, several folders or directories are created.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The apostrophe here is the typographic ’ rather than ', held as a Unicode character in
        ' the string. It comes through unchanged only if the source file is read with the encoding
        ' it was saved in.
        AppendBulletItemHTMLArrow(GetArrowColor, "These folders help to organize and manage the program’s files and any files that you, the user, creates.", sBodyText)
        ' txt-dkredbold appears only here and in the concepts section, both times around an
        ' emphatic caution.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT</span> delete these folders. The program will not function properly if these folders are deleted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "As you proceed through the exercises in the lessons, you will be instructed to open specific tutorial files found in the Examples folder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If you are unfamiliar with Windows File Manager and backing up and managing files and folders, consult your Windows documentation for assistance.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "sysmgr\folderspatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Program Folders")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("File Menu", sBodyText)

        InsertHelpRow("As with most Windows applications, the File menu provides access to the Open, Merge, Save, and Save As commands.", sBodyText)

        sImageName = sImagePath + "pds\menus\filemenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "File Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Open Files (CTRL O) / Merge Files (FM)", sBodyText)

        ' txt-dkgraybold appears only in this string in the module. Its look depends entirely on a
        ' matching style being available wherever the HTML is shown.
        InsertHelpRow("To open existing files, choose <span class=""txt-dkbluebold"">OPEN (CTRL O)</span> or <span class=""txt-dkbluebold"">MERGE (FM)</span> from the File menu.  <span class=""txt-dkbluebold"">OPEN (CTRL O)</span> <span class=""txt-dkgraybold"">clears the drawing window</span> before opening the selected file.  <span class=""txt-dkbluebold"">MERGE (FM)</span> adds the selected file to the existing drawing.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Browse to the location of the file.  A preview will appear in the preview window.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the file name from the list box and press <span class=""txt-dkbluebold"">OPEN</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "pds\tools\openfile1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open/Merge Files")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "pds\tools\openfile2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open/Merge Toolbar")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("SAVE (CTRL S) / SAVE AS (FA)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">SAVE AS (FA)</span> saves the current drawing under a new file name.  <span class=""txt-dkbluebold"">SAVE (CTRL S)</span> saves the drawing to the current name overwriting the existing file.", sBodyText)

        ' First numbered list in the module. It follows the same open, append, close order as the
        ' bullet lists, but AppendNumberedListItemHTML takes no colour argument, and every
        ' CreateNumberedListRowHTML call here passes True before the span. The item strings carry
        ' no step numbers of their own, so any numbering shown comes from the builders, and
        ' reordering these calls reorders the steps.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SAVE AS (FA)</span>.  If necessary, change drives or paths to save the file in the desired location.", sBodyText)
        ' The three file types are listed in one item as text only; nothing in this module ties
        ' them to the save dialog's actual choices.
        AppendNumberedListItemHTML("Select the file type - Cameo File (PAT), Vector File (DXF), or Image File (PNG).", sBodyText)
        AppendNumberedListItemHTML("Type a file name in the File Name box and press <span class=""txt-dkbluebold"">SAVE</span>.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "pds\tools\savefileas.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save File As")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "pds\tools\savefile.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save File")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-OBJECTS - Managing Objects
    '*
    '******************************************************************************************************
    Friend Sub PDSObjects(ByRef sBodyText As String)

        ' Like the concepts section, this one mixes bullet lists, numbered lists and notes. Each
        ' list is closed before the image or note that follows it.
        InsertHelpH2("Managing Objects", sBodyText)

        InsertHelpRow("Objects such as lines and arcs are the essential components of each pattern.  Understanding how to select and work with these objects is key to the successful use of Pattern Design.", sBodyText)

        InsertHelpH3("Selecting Objects", sBodyText)

        InsertHelpRow("To perform editing commands, objects must first be selected.  Selecting the correct objects is critical to obtaining the desired results.", sBodyText)

        ' The menu screenshots for several sections share the learning\pds\menus folder: select,
        ' create, tools, transform, zooms, measure and design. The section images themselves sit
        ' in per-section folders.
        sImageName = sImagePath + "learning\pds\menus\selectmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Selection Tools", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Nine items in one list. The last five each name a command with its code in a span, so
        ' adding a selection command means one more AppendBulletItemHTMLArrow call of the same
        ' form.
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">SELECTION ARROW</span> is the default drawing mode.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To select objects one at a time, <span class=""txt-dkbluebold"">CLICK</span> on them with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select several at once by dragging a selection window around a group of objects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "When the objects are selected, they will change to the color <span class=""txt-redbold"">RED</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SELECT ALL (SA)</span> selects all visible objects in the drawing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SELECT CROSSING (SC)</span> selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SELECT BY COLOR (CS)</span> selects all objects the same color as the first selected object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SELECT OBJECTS (BF)</span> selects all objects that match the objects, such as lines or arcs, checked on the Select Objects docker.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">SELECT OBJECT TYPES (TF)</span> selects all objects that match the types, such as sew lines or cut lines, checked on the Select Object Types docker.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\selectwindow.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Window")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\pds\Manage\selectobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Objects")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath + "learning\pds\Manage\selectobjecttypes.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Object Types")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Shift Key to Select", sBodyText)


        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Use the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button to build selection sets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To deselect objects, hold down the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> on the object with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\shiftkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "SHIFT key to Select Multiple Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Moving Objects", sBodyText)

        ' Five steps in order. The cursor change in the second step comes before the click in the
        ' third, so the order of these calls follows the order in which a user meets them.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To move objects, select the objects to move.", sBodyText)
        AppendNumberedListItemHTML("The cursor style will change from the white selection arrow to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to a point on any of the objects.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse in the direction to move the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to move the objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\moveobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Objects Cursor")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Grouping Objects", sBodyText)

        InsertHelpH4("Group Objects (CTRL-G)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">GROUP OBJECTS (CTRL G)</span> <span class=""txt-dkbluebold"">blocks</span> groups of objects so they act as one object. Group Objects also prepares pattern pieces so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the objects to be grouped.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">GROUP OBJECTS (GP)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The selected objects will be grouped and can be moved around on the drawing palette and print screen as one unit.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will disappear when the pattern has been grouped successfully.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "An asterisk will appear in the center of grouped objects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Grouped objects cannot be edited into other shapes. UnGroup Objects must be used to edit objects.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Notes go through InsertHelpNoteHTML rather than InsertHelpRow and take HTML in the same
        ' way. Here emphasis uses <strong> instead of a span class, so its look comes from the
        ' renderer's bold rather than from the module's colour classes.
        InsertHelpNoteHTML("To move patterns around on the Print screen, patterns <strong>MUST</strong> be grouped separately.", sBodyText)

        InsertHelpH4("UnGroup Objects (CTRL-U)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL U)</span> is used to <span class=""txt-dkbluebold"">unblock</span> pattern pieces that have been grouped so they can be edited.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the grouped objects to be ungrouped.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL-U)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The objects will be ungrouped and ready for editing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points (CP) are turned on and grouped objects are ungrouped, you will now see the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\groupobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grouped and Ungrouped Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Setting Object Properties", sBodyText)

        InsertHelpH4("Object Settings", sBodyText)

        InsertHelpRow("Object settings such as color, style, and width can be used to help organize complex drawings and speed selecting and editing objects.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To set the color, style and width of all objects, choose <span class=""txt-dkbluebold"">OBJECT SETTINGS (OP)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired color from the color picker.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style (solid, dashed, etc.) and width and press Apply.", sBodyText)
        EndBulletListRowHTML(sBodyText)


        ' The note sits between the list and the images, so it is written after the list is closed
        ' and before the first screenshot.
        InsertHelpNoteHTML("These settings only affect <span class=""txt-dkbluebold"">NEW</span> objects placed in the drawing.  See <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span> to change settings for existing objects.", sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\objectsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Menu")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\objsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Global Object Settings")
        InsertHelpImageDivider(sBodyText)

        ' Same file as the navigation section's status-bar image, with a different caption; both
        ' sections place it from learning\pds\nav.
        sImageName = sImagePath + "learning\pds\nav\navstatusbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Object Settings on the Status Bar")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Change Object Properties", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To change the properties of existing objects, select the desired objects to change and choose <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span>.", sBodyText)
        AppendNumberedListItemHTML("Check the boxes next to each setting to change.", sBodyText)
        AppendNumberedListItemHTML("Make the desired changes and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\Manage\changeobjects.png"
        ' Last image of the section, so it has no divider; the blank lines before End Sub
        ' contribute nothing.
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Object Properties")


    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-CREATEOBJECTS - Create Objects
    '*
    '******************************************************************************************************
    Friend Sub PDSCreateObjects(ByRef sBodyText As String)

        ' Each tool in this section follows one pattern: an H3 with the command code, a
        ' description row, a numbered list, an optional note, then a screenshot and divider. A new
        ' tool added in the same shape keeps the section uniform.
        InsertHelpH2("Creating Objects", sBodyText)

        InsertHelpRow("Objects such as lines and arcs are the essential components in every pattern file.  The Create menu provides access to the tools for creating objects.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\createmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Line (LI)", sBodyText)

        InsertHelpRow("Line (LI) is used to create a single line.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first point.  A rubber banding line will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the second point.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\create\lines.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Lines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Arc (AR)", sBodyText)

        InsertHelpRow("Arc (AR) creates a three point arc when the two end points and a point along the arc are specified.  This object is used to create armscye, neckline, waistline, and other precise curves.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the start point for the arc.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the end point of the arc.  A rubber banding arc will appear to guide you in placing the mid point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the mid point of the arc.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\create\arcs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Arcs")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Circle (CI)", sBodyText)

        InsertHelpRow("Circle (CI) creates a circle based on a center point and a radius.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Circle (CI) from the Create menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the center point for the circle. A rubber banding circle representing the circumference of the circle moves with the cursor.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the second point as the radius of the circle.", sBodyText)
        AppendNumberedListItemHTML("Use <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry by typing the radius on the <span class=""txt-dkbluebold"">COMMAND LINE</span> and pressing the <span class=""txt-dkbluebold"">ENTER</span> key.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The note follows the list, so it is placed after EndNumberedListRowHTML. Moving it above
        ' that call would put the note inside the open list.
        InsertHelpNoteHTML("The Calculator on the Utilities menu can calculate the radius for circles of a specified circumference.", sBodyText)

        sImageName = sImagePath + "learning\pds\create\circles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Circles")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rectangle (RE)", sBodyText)

        InsertHelpRow("Rectangle (RE) creates a horizontal or vertical rectangle by placing points at opposite corners.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Rectangle (RE).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first corner of the rectangle.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP and to the right.  A green rubber banding rectangle will appear to guide you in placing the opposite corner.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the opposite corner of the rectangle.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The 5,8 example is reader guidance inside the note text; nothing in this module parses
        ' or checks it.
        InsertHelpNoteHTML("You can <span class=""txt-dkbluebold"">ENTER</span> the diagonal distance from the first point to the opposite diagonal corner or <span class=""txt-dkbluebold"">ENTER</span> the width (first) and height (second) for the rectangle. Example: 5,8 will create a rectangle that is 5 units (inches or centimeters) wide and 8 units (inches or centimeters) high.", sBodyText)

        sImageName = sImagePath + "learning\pds\create\rectangles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Rectangles")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Text (TE)", sBodyText)

        InsertHelpRow("Text (TE) is used to add labels, titles, or notes to a drawing.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Text (TE).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place a starting point for the text and the Text Editor appears.", sBodyText)
        AppendNumberedListItemHTML("Set the font, text height, rotation and color as desired and type the text.  To create multiple lines of text, press <span class=""txt-dkbluebold"">ENTER</span> at the end of each line and press Apply to place the text.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpNoteHTML("To change properties for text already placed, select the text and choose the Text (TE) command.  The text will appear in the Text Editor.", sBodyText)

        sImageName = sImagePath + "learning\pds\create\text.png"
        ' Last image of the section, so it is placed without a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Text")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-EDITOBJECTS - Edit Objects
    '*
    '******************************************************************************************************
    Friend Sub PDSEditObjects(ByRef sBodyText As String)

        ' Same per-tool pattern as the create section. The position of each note, before or after
        ' its list, comes purely from the order of the calls.
        InsertHelpH2("Editing Objects", sBodyText)

        InsertHelpRow("The Tools menu provides access to the pattern editing tools such as Locate, Mirror, and Offset.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\toolsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tools Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Intersect (IN)", sBodyText)

        InsertHelpRow("Intersect (IN) lengthens or shortens objects to meet other objects.  Intersect is useful for cleaning up areas of the pattern where lines criss-cross but are supposed to end in a point or a T-shaped intersection.", sBodyText)
        ' Here the note comes before the steps, while most tool blocks put the note after the
        ' list.
        InsertHelpNoteHTML("The Intersect (IN) command ONLY functions on lines and arcs.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to be trimmed or extended.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> directly on the object and not on a construction point.", sBodyText)
        ' boldtext is a different class from the txt-* colour classes and appears in only two
        ' strings in the module, here and in the Undo row.
        AppendNumberedListItemHTML("<span class=""boldtext"">The side of the object clicked will be the side of the object retained after Intersect.</span>", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to trim or extend to.", sBodyText)
        AppendNumberedListItemHTML("The first object will be trimmed or extended to the second object.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\Intersect.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Intersect - Shorten and Lengthen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Mid Point (LM)", sBodyText)

        InsertHelpRow("Locate Mid Point (LM) places a point at the mid point of a selected line or arc.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the object on which to locate the point.", sBodyText)
        AppendNumberedListItemHTML("Choose Locate Mid Point (LM). A point will be placed at the mid point of the line or arc.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\LocateMidPoint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Mid Point")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Points (LP)", sBodyText)

        InsertHelpRow("Locate Points (LP) allows precise placement of a point on a line or arc.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the object on which to locate the point and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the object to measure from. The Locate Points box will appear.", sBodyText)
        AppendNumberedListItemHTML("Choose to locate a single point or multiple points in the Locate Points box.", sBodyText)
        AppendNumberedListItemHTML("If placing a single point, <span class=""txt-dkbluebold"">ENTER</span> the distance for placement of the point.", sBodyText)
        AppendNumberedListItemHTML("If placing multiple points, select Multiple Points, <span class=""txt-dkbluebold"">ENTER</span> the desired number of points and press the Apply button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\LocatePoints.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Single and Multiple Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mirror Objects (MI)", sBodyText)

        InsertHelpRow("Mirror (MI) creates a mirror image copy of selected objects. The original selection is retained. Use the Mirror command to save time in drawing symmetrical objects (a pocket, a bodice back, etc.). Simply draw one side of the object, then make a mirror copy to create the other side.", sBodyText)

        InsertHelpNoteHTML("If a mirror line is not already in the desired location, place a line about which to mirror the objects. The mirror line will be deleted upon finishing the tool.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be mirrored.", sBodyText)
        AppendNumberedListItemHTML("Choose the Mirror (MI) command.", sBodyText)
        AppendNumberedListItemHTML("CLICK on the mirror line. The selection will be ""mirrored"" about the line and the mirror line will be deleted. The mirrored image will be the same distance away from the mirror line as the original objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\Mirror.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mirror Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move Point (MP)", sBodyText)

        InsertHelpRow("Move Point (MP) moves a point on an object to a new location changing the size or shape of the objects that are defined by that point.", sBodyText)

        ' Two H4 headings each open and close their own numbered list, so the two procedures stay
        ' separate in the output, each with its own image.
        InsertHelpH4("To move one point on one object:", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object containing the point to be moved.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point to be moved.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP or <span class=""txt-dkbluebold"">ENTER</span> a distance to set the point in the new location.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\MoveOnePoint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move One Point on One Object")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("To move a point shared by more than one object:", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point shared by two or more objects to be moved.", sBodyText)
        ' The text refers to step 2, which is the SNAP item just above, the second in this list.
        ' That item must stay second, or the reference must change with it.
        AppendNumberedListItemHTML("After the points are selected, all objects with points at the location defined in step 2 will drag with the cursor to provide a dynamic preview of the objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to set the points in a new location. The point is moved to the new location and the size and/or shape of the selected objects are changed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\MoveMultiplePoints.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Shared Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Offset (OF)", sBodyText)

        InsertHelpRow("Offset (OF) creates a parallel matching line or arc at a specified distance from a selected object. The new object can be drawn on either side of the original and will be the same type (line or arc) as the original. Use the Offset (OF) command to create facings and add seam allowances. Press the spacebar to repeat Offset.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the desired offset distance and press the Apply button.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to offset.", sBodyText)
        AppendNumberedListItemHTML("Move the mouse and a green preview of the offset object will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the side to place the offset object", sBodyText)
        AppendNumberedListItemHTML("Press Apply or <span class=""txt-dkbluebold"">SPACE BAR:</span> to repeat Offset.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\Offset.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Offset Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Scissors (BR)", sBodyText)

        InsertHelpRow("Scissors (BR) breaks one object into two objects.  The Scissors (BR) tool only works on lines and arcs.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Locate a point on the object where the break is to occur if there is not a construction point at the desired location.", sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR)from the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to be cut.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> twice to the point placed on the object to cut it at that point or move the mouse to create a gap.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\Scissors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scissors")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Segment (SG)", sBodyText)

        InsertHelpRow("Segment (SG) can be used to break a line or arc into two or more lines or arcs.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the line or arc to segment.", sBodyText)
        AppendNumberedListItemHTML("Choose Segment (SG). The Segment Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the number of segments to create.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A note follows the list and precedes the image; the two blank lines after it add
        ' nothing.
        InsertHelpNoteHTML("Segment can be used prior to launching the Slash/Spread or Slash/Pivot tools for repeat slashing. To see the breaks, turn on <span class=""txt-dkbluebold"">CONSTRUCTION</span> points (CP).", sBodyText)


        sImageName = sImagePath + "learning\pds\edit\Segment.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Segment")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Square Line (SQ)", sBodyText)

        InsertHelpRow("Square Line (SQ) draws a line perpendicular to an existing line or arc at the end point selected.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the line or arc to square.", sBodyText)
        AppendNumberedListItemHTML("Choose Square Line (SQ).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end point of the line from which to square the new line. <span class=""txt-dkbluebold"">ENTER</span> the length of the squared line from the point selected in step 2.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to draw the squared line.", sBodyText)
        AppendNumberedListItemHTML("Press the Flip button to change the direction of the squared line, if necessary.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\edit\SquareLine.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Square Line")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Undo (CTRL-Z)", sBodyText)

        ' The boldtext span covers only the second sentence, so the first sentence keeps the row's
        ' normal weight.
        InsertHelpRow("Undo reverses the last drawing or editing operation performed by a tool.  <span class=""boldtext"">Used repeatedly, it will continue to reverse operations in the opposite order drawn until the last save operation.</span>", sBodyText)

        InsertHelpRow("To reverse the last operation performed, choose Undo (CTRL-Z).  The last operation is undone; a drawn object will disappear, an erased object will reappear, etc.", sBodyText)

        sImageName = sImagePath + "learning\pds\edit\Undo.png"
        ' Last image of the section, so it has no divider; the blank lines before End Sub
        ' contribute nothing.
        PlaceArticleImageBelow(sBodyText, sImageName, "Undo")


    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-TRANSFORM- Transform Objects
    '*
    '******************************************************************************************************
    Friend Sub PDSTransformObjects(ByRef sBodyText As String)

        ' Same per-tool pattern as the create and edit sections. Align is the one tool here with
        ' two screenshots.
        InsertHelpH2("Transforming Objects", sBodyText)

        InsertHelpRow("The Transform menu provides access to the commands for changing groups of objects including Align, Copy, Flip, Rotate, and Scale.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\transformmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Transform Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Align (AL)", sBodyText)

        InsertHelpRow("Align (AL) rotates a piece to meet another piece.  Align (AL) can be used to create collars and facings and to  check the shape of armscye and neckline curves and other pattern parts that must match.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to align and choose Align (AL).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the first point on the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second point on the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the first point on the target objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second point on the target objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\Align1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Align Objects")
        InsertHelpImageDivider(sBodyText)

        ' Align2.png has the same caption as Align1.png, so the two images are told apart only by
        ' their order.
        sImageName = sImagePath + "learning\pds\transform\Align2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Align Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Copy Objects (CO)", sBodyText)

        InsertHelpRow("Copy Objects (CO) makes an exact duplicate of the chosen object or objects.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select one or more objects to copy and choose  Copy Objects (CO).  The Copy Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the number of copies and press Apply.", sBodyText)
        ' A single long item explains both offset points. It stays one step, so any numbering
        ' shown counts it once.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the starting point for the offset of each copy.  The distance and angle from this point to the next point will be used as the offset distance and direction for each new copy relative to the previous.  Neither point has to actually be on or even near the objects being copied.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the ending point for the offset of the copies.  Hold the <span class=""txt-dkbluebold"">CTRL</span> key down to place them exactly horizontal or exactly vertical.  Release the <span class=""txt-dkbluebold"">CTRL</span> key BEFORE clicking or entering a distance.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\Copy.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Copy Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Flip Horizontal (FH) ", sBodyText)

        InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects right side up or upside down around a horizontal axis.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
        AppendNumberedListItemHTML("Choose Flip Horizontal (FH).  The objects will be flipped around a horizontal axis.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\FlipHorz.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flip Horizontal")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Flip Vertical (FV)", sBodyText)

        InsertHelpRow("Flip Vertical (FV) changes the orientation of objects from <span class=""txt-dkbluebold"">LEFT</span> to right or right to <span class=""txt-dkbluebold"">LEFT</span> around a vertical axis.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
        AppendNumberedListItemHTML("Choose Flip Vertical (FV).  The objects will be flipped around a vertical axis.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\FlipVert.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flip Vertical")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rotate by Angle (RA)", sBodyText)

        InsertHelpRow("Rotate by Angle (RA) rotates selected objects around a pivot point. The angle of rotation is defined by entering the degrees to rotate.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the object(s) to be rotated.", sBodyText)
        AppendNumberedListItemHTML("Choose Rotate by Angle (RA).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to set the pivot point. The Rotate by Angle box will appear.", sBodyText)
        ' Positive and negative angles are described in text only; nothing here produces or checks
        ' an angle.
        AppendNumberedListItemHTML("Set the rotation angle to the desired degrees. A positive number will rotate <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span> and a negative number will rotate <span class=""txt-dkbluebold"">CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button and the objects will rotate.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\RotateAngle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate by Angle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rotate by Units (RU)", sBodyText)

        InsertHelpRow("Rotate by Units (RU) rotates selected objects around a pivot point. The angle of rotation is defined by entering the distance to rotate in the default working units (inches or centimeters). The pattern piece will rotate on the pivot point of a defined line.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to rotate and choose Rotate by Units (RU).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to set the pivot point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to select a point as the other end of the rotation’s axis line. The Rotate by Units box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the desired distance to rotate.", sBodyText)
        AppendNumberedListItemHTML("Set the rotation direction for the objects to <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button and the objects will rotate.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\RotateUnits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate by Units - Inches or Centimeters")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Scale Objects (SZ)", sBodyText)

        ' The description of Scale is the first item of this numbered list rather than a row above
        ' it, so it sits among the steps in the output.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Scale (SZ) changes the height or width (or both) of selected objects.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to scale and choose Scale (SZ) from the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the horizontal (width) and vertical (height) scale percentages as desired.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to scale the objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\transform\Scale.png"
        ' Last image of the section, so no divider follows.
        PlaceArticleImageBelow(sBodyText, sImageName, "Scale Objects")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-ZOOMS - Zooms
    '*
    '******************************************************************************************************
    Friend Sub PDSZooms(ByRef sBodyText As String)

        ' The shortest section: one row, one menu image, one bullet list and one closing image,
        ' with no numbered list.
        InsertHelpH2("Zooms", sBodyText)

        InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing. This allows precise editing.  Zooms can be accessed from the drop-down menu.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\zoomsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zooms Menu")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom All (ZA)</span> makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom Window (ZW)</span> allows you to drag a window around an area to magnify its contents.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom In (ZI)</span> enlarges the image size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom Out (ZO)</span> reduces the image size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom Previous (ZP)</span> returns to the previous zoom factor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Zoom Selected (ZS)</span> zooms selected objects to their largest magnification.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Pan Once (PA)</span> shifts the view without changing the drawing magnification one time.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Pan (ALT)</span> shifts the view without changing the drawing magnification until the ESCAPE key is clicked.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This image comes from learning\pds\edit rather than a zooms folder, so it depends on
        ' that file staying in the edit folder.
        sImageName = sImagePath + "learning\pds\edit\zooms.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zooms")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-MEASURING - Measuring in Pattern Design
    '*
    '******************************************************************************************************
    Friend Sub PDSMeasureObjects(ByRef sBodyText As String)

        ' Four measuring tools, each with its own H3. The calculator list at the end is the
        ' longest bullet list in the module.
        InsertHelpH2("Measuring Objects", sBodyText)

        InsertHelpRow("There are multiple ways to measure objects in the program.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\measuremenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Command Line Measure", sBodyText)

        ' The text, not a list, carries the steps here, so the whole procedure is one row.
        InsertHelpRow("Command Line - select one or more objects by CLICKING on them or dragging a selection window around them. Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down to select multiple objects. The lengths of all the selected objects will be totaled and  displayed on the <span class=""txt-dkbluebold"">COMMAND LINE</span>.", sBodyText)

        sImageName = sImagePath + "learning\pds\measure\measurecmdline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Command Line Measure")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Measure Angle (MA)", sBodyText)

        InsertHelpRow("Measure Angle (MA) determines the angle between two lines and reports the result.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Measure Angle (MA).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the vertex of the angle (point where two lines intersect or meet at a point; often the point of a dart.) SNAP to the first end point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second end point.", sBodyText)
        AppendNumberedListItemHTML("The angle is displayed in the Measure Angle box.", sBodyText)
        AppendNumberedListItemHTML("Angles measured <span class=""txt-dkbluebold"">CLOCKwise</span> will be a negative number and angles measured <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span> will be a positive number.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\measure\measureangle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure Angle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Measure X/Y (MX)", sBodyText)

        InsertHelpRow("Measure X / Y measures the distance between two points And reports that distance as the X (horizontal) distance And Y (vertical) distance.", sBodyText)

        ' The only InsertHelpRow call in the module given an empty string. Whatever that helper
        ' writes for empty text sits between the description above and the list below.
        InsertHelpRow("", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measure X/Y (MX) from the Measure menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "SNAP to the first point And SNAP to the second point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The X And Y distances will be displayed on the Measure X/Y docker.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "When finished, close the Measure X/Y box.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\measure\measurexy.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure X/Y")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Tape Measure (TM)", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Tape Measure (TM).", sBodyText)
        ' "1 button" and "2 button" in these items name controls by their labels. They are plain
        ' text here and are not tied to anything in this module.
        AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more objects and press the 1 button. Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down to select multiple objects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Lengths of each object will be added together and the total displayed next to the 1 button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select another set of objects and press the 2 button. The total length will be displayed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\measure\measuretape.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tape Measure")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Calculator", sBodyText)

        InsertHelpRow("Calculator provides basic calculator functions For adding, subtracting, multiplying, And dividing As well As calculating the circumference And radius Of circles.  The circumference To radius converter can be used To determine the radius For creating circles For sleeves, skirts, And flounces With a specific circumference.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To open the calculator, choose Calculator (CA) from the Utilities menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "For adding, subtracting, multiplying And dividing, use As you would any desktop calculator.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the radius Of a circle When you know the finished circumference, enter the finished circumference On the Calculator key pad.", sBodyText)
        ' The four fractions are written with "/" as plain text, which needs no entity in HTML,
        ' unlike the arrow in the items that follow.
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose To display the radius For a full circle, 1/4 circle, 1/2 circle, Or 3/4 circle.", sBodyText)
        ' The strings are inserted as HTML, as the span markup throughout shows. That is why the
        ' arrow is written as the entity -&gt;. A bare <, > or & in any text here would be read as
        ' markup.
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the Circ -&gt; Rad button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The radius For the circumference will be displayed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To calculate the circumference When you know the radius, enter the radius On the Calculator key pad.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the Rad -&gt; Circ button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The circumference will be displayed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\measure\calculator.png"
        ' Last image of the section, so it has no divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculator")

    End Sub

    '******************************************************************************************************
    '*
    '* Package PDS-BOOK-DESIGN - Designing Styles
    '*
    '******************************************************************************************************
    Friend Sub PDSDesign(ByRef sBodyText As String)

        ' The longest section. Each design tool follows the same pattern as the create and edit
        ' sections, with several tools adding one or two notes.
        InsertHelpH2("Designing Styles", sBodyText)

        InsertHelpRow("The Design menu includes the commands for editing patterns to create new styles such as Dart Transfer, Slash and Spread, and Slash and Pivot.", sBodyText)

        sImageName = sImagePath + "learning\pds\menus\designmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Dart Transfer", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">DART TRANSFER (DT)</span> is used to rotate darts to create new styles.  A point for transferring the dart may be placed on the line or arc with <span class=""txt-dkbluebold"">LOCATE POINTS (LP)</span> prior to beginning the Dart Transfer process.", sBodyText)

        ' Ten steps in one list, in the order the tool prompts for them. The four SNAP steps must
        ' stay in sequence, since each names the next point to pick.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Determine the point on the line or arc for the new dart opening.  Use <span class=""txt-dkbluebold"">LOCATE POINTS (LP)</span>, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">DART TRANSFER (DT)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point placed for the new dart opening.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point with the right mouse button.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of one dart leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the other dart leg.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to be rotated to form the new dart and press Apply.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the percentage of the dart to be rotated from 1 to 100%.", sBodyText)
        AppendNumberedListItemHTML("Specify whether selected objects should be rotated <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span> to close the dart.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button.  The new dart will be automatically created.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpNoteHTML("To complete the new dart, choose Line (LI), <span class=""txt-dkgreenbold"">SNAP</span> to the dart point, and then <span class=""txt-dkgreenbold"">SNAP</span> to the new dart end. Select and delete the original dart legs if no longer needed.", sBodyText)

        ' DesignDart2 and DesignDart3 are placed before DesignDart1; display order comes only from
        ' these calls, not from the numbers in the file names.
        sImageName = sImagePath + "learning\pds\design\DesignDart2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignDart3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignDart1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Darts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move Dart Point (MD)", sBodyText)

        ' The closing tag is written </SPAN> in upper case. HTML tag names are case-insensitive,
        ' so it still closes the lower-case <span> that opens it.
        InsertHelpRow("<span class=""txt-dkbluebold"">MOVE DART POINT (MD)</SPAN> relocates the dart end point away from the apex of the bust point. This changes a working dart into a design dart.", sBodyText)
        ' The note comes between the description row and the steps, so it is written before
        ' CreateNumberedListRowHTML opens the list.
        InsertHelpNoteHTML("Dart ends must be closed before using Move Dart Point. (See True Dart)", sBodyText)


        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">MOVE DART POINT (MD)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center line of the dart to change.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on one dart leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the other dart leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point. The Move Dart Point box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the distance to move the dart point away from the original point and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignMD1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Dart Point")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Slash/Pivot (SV)", sBodyText)

        ' No blank line separates the row from the list, which has no effect on the output; only
        ' the order of the calls matters.
        InsertHelpRow("<span class=""txt-dkbluebold"">SLASH/PIVOT (SV)</span> is used in the creation of styles where one section of a pattern piece is rotated around a pivot point, such as for an A-line skirt. This tool assumes that the slash lines have been drawn prior to launching the tool.  Use the Intersect (IN) command to trim or extend the slash line to the lines being broken.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SLASH/PIVOT (SP)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the pivot point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the other end of the pivot line.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to pivot and press the Apply button. The Slash/Pivot box appears.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the amount to pivot in the default working units (inches or centimeters).", sBodyText)
        AppendNumberedListItemHTML("Choose the direction <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span> to pivot the selected objects.", sBodyText)
        AppendNumberedListItemHTML("Press Apply to pivot the selected objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The note follows the list; it is placed after EndNumberedListRowHTML so it is not inside
        ' the list.
        InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be slashed. Objects can be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Pivot process to ensure the correct lines will pivot.", sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignSlashPivot.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Slash and Pivot")
        InsertHelpImageDivider(sBodyText)


        InsertHelpH3("Slash/Spread (SS)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">SLASH SPREAD (SS)</span> aids in the creation of yokes, gathered skirts, and pleats. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SLASH/SPREAD (SS)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the slash line. The Select Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to move and press Apply. The Slash/Spread box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the amount to spread in the default working units (inches or centimeters).", sBodyText)
        AppendNumberedListItemHTML("Choose the direction to move the selected objects. Use the option buttons to select up, down, right, or <span class=""txt-dkbluebold"">LEFT</span>.", sBodyText)
        AppendNumberedListItemHTML("Press Apply to spread the selected objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpNoteHTML("Objects will fail to break if the slash line does not directly touch the objects to be slashed. If objects fail to break, use the Scissors (BR) or Segment (SG) commands to break the objects.", sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignSlashSpread.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Slash and Spread")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("True Dart (TD)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">TRUE DART (TD)</span> is used to close off the open end of a dart.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">TRUE DART (TD)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line the dart will fold into.", sBodyText)
        ' The text refers to step 2, which is the CLICK on the line in the second item of this
        ' list, so that item must stay second.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the dart leg attached to the line clicked on in step 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end point of the other dart leg.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Two notes in a row, one for vertical darts and one for horizontal. Each
        ' InsertHelpNoteHTML call writes its own note rather than one combined note.
        InsertHelpNoteHTML("If the dart is a vertical dart (i.e. waistline or shoulder), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the center of the pattern piece.", sBodyText)
        InsertHelpNoteHTML("If the dart is a horizontal dart (i.e. elbow, center, or side), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the bottom of the pattern piece.", sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignTrueDart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "True Dart")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignTrueVertHorz.png"
        ' The only image in the module placed with an empty caption. What appears beneath it
        ' depends on how PlaceArticleImageBelow handles an empty caption.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("True Pleat (TP)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">TRUE PLEAT (TP)</span> is used to close off the open end of a pleat correctly.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">TRUE PLEATS (TP)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line 1, the line the pleat will fold into.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 2,  the end of the pleat leg attached to the line chosen in Step 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 3, the other end of the pleat leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 4, the first end of the second pleat leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 5 the other end of the second pleat leg.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' A row right after the list closes, so the closing sentence is written outside the
        ' numbered steps.
        InsertHelpRow("The open end of the pleat will be closed correctly and ready for seam allowance placement.", sBodyText)

        ' Same wording as the two True Dart notes above, except for a leading space. That space is
        ' kept in the string handed over, and HTML normally collapses it when displayed.
        InsertHelpNoteHTML(" If the dart is a vertical dart (i.e. waistline or shoulder), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the center of the pattern piece.", sBodyText)
        InsertHelpNoteHTML(" If the dart is a horizontal dart (i.e. elbow, center, or side), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the bottom of the pattern piece.", sBodyText)


        sImageName = sImagePath + "learning\pds\design\DesignTruePleats.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "True Pleat")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Symbol (PS)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">PLACE SYMBOL (PS)</span> is used to add pattern marking symbols such as buttonholes and grainlines.", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">PLACE SYMBOL (PS)</span>.  The Place Symbols box will appear.", sBodyText)
        AppendNumberedListItemHTML("Select the desired symbol from the list box.", sBodyText)
        ' Several instructions in one item, so number of copies, offset and direction stay in a
        ' single step.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the Length or Diameter if applicable.  <span class=""txt-dkbluebold"">ENTER</span> the number of copies.  Set the offset distance if the number of copies is greater than 1. Set the direction either horizontal or vertical.", sBodyText)
        AppendNumberedListItemHTML("Press the Place button and then <span class=""txt-dkbluebold"">CLICK</span> or SNAP the symbol to the desired location.", sBodyText)
        AppendNumberedListItemHTML("You can add multiple copies of the same symbol by repeatedly pressing the Place button.", sBodyText)
        AppendNumberedListItemHTML("To change the orientation and scale, select the symbol and choose the command on the Place Symbols docker.", sBodyText)
        AppendNumberedListItemHTML("To rotate the symbol 90 degrees, press Rotate.", sBodyText)
        AppendNumberedListItemHTML("To flip the symbol up-side down or right-side-up, press one of the Flip buttons.", sBodyText)
        AppendNumberedListItemHTML("To tilt the symbol one degree at a time, press the Tilt + or Tilt - buttons.", sBodyText)
        ' The 200 in the text is reader guidance for the Scale boxes; nothing in this module reads
        ' or applies it.
        AppendNumberedListItemHTML("To change the size of the symbol, <span class=""txt-dkbluebold"">ENTER</span> new X and Y values in the boxes and press the Scale button.  For example, to double the size, <span class=""txt-dkbluebold"">ENTER</span> a 200 in the X and Y boxes and press Scale.  The X and Y values do not have to be the same.", sBodyText)
        AppendNumberedListItemHTML("To align the symbol to another object, press the Align button.  This works in the same manner as the Align command under the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("When finished placing and adjusting symbols, close the Place Symbols box.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath + "learning\pds\design\DesignSymbols.png"
        ' Last image of the chapter, so, as in the other sections, no divider follows it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Place Symbol")

    End Sub
End Module
