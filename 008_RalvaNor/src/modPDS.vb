''' <summary>
''' Builds the HTML body of the pattern-design help articles, one Friend subroutine per article.
''' Each subroutine appends headings, paragraphs, notes, bullet and numbered lists, screenshots and
''' dividers to a string the caller passes in by reference. The subroutines never call one another
''' and rely only on shared helper routines, so the caller picks which article to build and owns the
''' growing text. Within a subroutine the call order is the page order, and every list opened with a
''' Create call is closed by its matching End call before any image is placed. Image files are
''' located through a folder path fixed once when the module is first used. A single module field
''' carries each image's full path from its assignment to the image call that reads it.
''' </summary>
Module modPDS
    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot. Every subroutine assigns it
    ''' immediately before the PlaceArticleImageBelow call that reads it, so no path left over from
    ''' an earlier section or an earlier article can reach a later image.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Computed once, when the module's fields are first initialized, by appending the images
    ''' subfolder to gsSystemPath. gsSystemPath must already hold its folder by then, because later
    ''' changes to it are not seen here. The trailing backslash lets each relative path below start
    ''' directly with a folder name: appending learning\pds\nav\navpds.png gives
    ''' ...\Help\Images\learning\pds\nav\navpds.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Span value passed, as a string, to every bullet and numbered list row in this module, so all
    ''' lists share one width setting. Changing it here changes every list in every article at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    '**************************
    ' Learning Pattern Design
    '**************************
    Friend Sub PDSSteps(ByRef sBodyText As String)

        ' Getting-started article: an H3 title, introductory rows and notes, then seven step
        ' sections. Each step is an H4 heading followed by a list or paragraph, and every step
        ' except step 6 has a screenshot. Everything is appended to sBodyText in call order, so
        ' moving a block of calls moves that block on the page.
        InsertHelpH3("Learning Pattern Design", sBodyText)

        ' The sentence is split across two literals joined with &, and the second fragment starts
        ' with a space so the joined words stay apart. The text carries inline strong tags, so the
        ' helper receives markup rather than plain text.
        InsertHelpRow("<strong>Cameo Pattern Design</strong> contains all of the tools you need to create well-formed production patterns quickly and efficiently. The Pattern Design module is the base module for" &
         " Cameo and is required for Made to Fit, Grading, Marker Layout, and the Pattern Libraries. The Pattern Design module includes the Fit Garments, Marker Layout, Style Management, and Specifications modules.", sBodyText)

        ' Three literals are joined into one note string before the call. The two-space gaps after
        ' full stops are part of that string, matching the spacing used throughout these articles.
        InsertHelpNoteHTML(" pattern making skills are required to create well-formed patterns" &
        " in Pattern Design. Cameo cannot teach you how to be a pattern maker, pattern grader, or marker maker.  The software will provide you with all the tools to perform these skills well; however," &
        " your patterns will only be as good as your pattern making skills.  ", sBodyText)

        ' Three literals and inline i tags form one note. Each continued line ends with &, so the
        ' statement carries on without an underscore.
        InsertHelpNoteHTML("If you are new to computerized pattern making, we recommend our textbook - <i>Digital Flat Pattern: The Apparel</i>" &
        " <i>Designer's Handbook</i>.  <i>Digital Flat Pattern</i> was created to work directly" & vbTab &
        "with the tools in Cameo to teach you how to make patterns on the computer.  You can get information about <i>Digital Flat Pattern</i> on our website patternbooks.example.", sBodyText)

        ' Plain row placed after both notes and before the first H4, so it reads as the lead-in to
        ' the numbered steps.
        InsertHelpRow("To get started with Cameo Pattern Design, follow the steps below.", sBodyText)

        '***********************************
        ' Step 1 - Review Pattern Design
        '***********************************
        InsertHelpH4("Step 1 - Review Pattern Design Screens", sBodyText)

        ' Opens the bullet-list row for step 1. Everything appended until the EndBulletListRowHTML
        ' call becomes an item of this one list, so the Create and End calls must stay paired,
        ' with no heading or image between them.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is called again for each item rather than once per list, so every bullet
        ' gets whatever colour it returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Launch Pattern Design from the Cameo Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose New Design on the Pattern Design Home screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Take a few minutes to become familiar with the layout of the Pattern Design drawing screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse through each of the drop down menu.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the Learning Cameo article on Navigation for additional details.", sBodyText)

        ' Closes the list opened above. The screenshot that follows must come after this call so
        ' it is not placed inside the list row.
        EndBulletListRowHTML(sBodyText)

        '**********************
        ' Pattern Design
        '**********************
        sImageName = sImagePath & "learning\pds\nav\navpds.png"
        ' sImageName now holds the full path of the drawing-screen picture, and the third argument
        ' is the caption shown with it. The body text is the first argument here, whereas the list
        ' helpers take it last.
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design Drawing Screen")

        ' The divider separates this screenshot from the menus screenshot that follows, so the two
        ' images do not run together.
        InsertHelpImageDivider(sBodyText)

        '***********************
        ' Menus
        '***********************
        sImageName = sImagePath & "learning\pds\menus\menus.png"
        ' Every image block first overwrites sImageName and then places it. Placing an image
        ' without that assignment would reuse the previous block's picture.
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design Menus")

        ' The divider closes the step 1 image block before the step 2 heading. Each of steps 1 to
        ' 6 ends with a divider like this one.
        InsertHelpImageDivider(sBodyText)

        '***********************************
        ' Step 2 - Establish File Management
        '***********************************
        InsertHelpH4("Step 2 - Establish A File Management System", sBodyText)

        ' The explanatory paragraph sits between the H4 heading and the bullet list, so the list
        ' reads as the actions that follow from it. The literal is split after the words moving it
        ' to a, and the continuation starts with a space.
        InsertHelpRow("Establishing a file management system when you first begin using Cameo will help speed the pattern making process, help prevent loss of data, and aid in restoring your program or moving it to a" &
         " new computer.  You can create sub-folders within the Cameo folder structure for managing your pattern files, as desired. If you are not familiar with Windows file management, we recommend viewing tutorials on the Microsoft website.", sBodyText)

        ' Second bullet list of the article. It reuses sColSpan, so it has the same span as the
        ' first list.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Learning Cameo tab on the Cameo Help screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Read the article on File Management.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "This article provides an overview of the Cameo files and folders structure.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Make certain to save your files often and back up Cameo files and folders as described in the Cameo Help Guide.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Cameo File Management scheme to create and organize your library of patterns to speed the process in designing and editing styles.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Cameo Folders
        '*******************************
        sImageName = sImagePath & "sysmgr\Folders.png"
        ' This path points into the sysmgr folder rather than learning, so the article also
        ' depends on that folder existing under the images directory.
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Folders")

        InsertHelpImageDivider(sBodyText)

        '*******************************
        ' Step 3 - Review the Help
        '*******************************
        InsertHelpH4("Step 3 - Review the Pattern Design Help", sBodyText)

        ' Step 3 has no introductory row, so its heading leads straight into the list.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The Cameo Help screen provide access to our Cameo help and documentation, Cameo Pattern Design projects, articles, and videos.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Read through the Pattern Design chapter in the Cameo Help Guide.  The Cameo Help Guide can be accessed by choosing Program Help on any Cameo screen.  The Help Guide has been provided in PDF format and can be printed, if desired.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Complete the Introduction to CAD tutorials on the Help Center Learning tab.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Learning Pattern Design
        '*******************************
        sImageName = sImagePath & "learning\PDS\HelpPDSLearning.png"
        ' Placed after the list closes, like every image in this article, so each screenshot
        ' follows the text it illustrates.
        PlaceArticleImageBelow(sBodyText, sImageName, "Learning Pattern Design")

        InsertHelpImageDivider(sBodyText)

        '*******************************************
        ' Step 4 - Complete the Pattern Design Project
        '*******************************************
        InsertHelpH4("Step 4 - Complete Pattern Design Project", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The written instructions for the Pattern Design project can be found in the Cameo Help Guide and on the Learning Cameo tab on the Cameo Help screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Videos tab on the Cameo Help screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the videos for each of the Pattern Design tools and practice each tool as shown.", sBodyText)

        ' The item literal is split, and the trailing fragment begins with a space so the last two
        ' words of the sentence stay apart.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the videos for the Pattern Design project and complete the project as shown.  The Pattern  Design project provides an overview of how to create a style from start to" &
                               " finish.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Pattern Design Project
        '*******************************
        sImageName = sImagePath & "learning\PDS\HelpPDSProject.png"
        ' The project screenshot closes step 4, and a divider follows it before step 5.
        PlaceArticleImageBelow(sBodyText, sImageName, "Learning Pattern Design")

        InsertHelpImageDivider(sBodyText)

        '**************************
        ' Step 5 - Pattern Classes
        '**************************
        InsertHelpH4("Step 5 - Review the Pattern Design Classes", sBodyText)

        ' Step 5 list of two items. As elsewhere, it is opened immediately before its items and
        ' closed immediately after them.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the Pattern Designs on the Help Center Pattern Classes tab.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "These classes provide general information on apparel pattern making and advanced tutorials.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Pattern Design Classes
        '*******************************
        sImageName = sImagePath & "learning\PDS\HelpPDSClasses.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Design Classes")

        InsertHelpImageDivider(sBodyText)

        '******************************
        ' Step 6 - Best Practices
        '******************************
        InsertHelpH4("Step 6 - Implement Best Practices", sBodyText)

        ' Inside the literal, each doubled quote mark becomes one quote character, so the span's
        ' class attribute is written in ordinary quotes around textHelpLabel. The span marks the
        ' three article titles.
        InsertHelpRow("Review the articles<span class=""textHelpLabel""> Creating Proper Patterns, Determining Body Side, and Determining Base Sizes </span> for details" &
                         " on best practices for creating patterns.", sBodyText)


        ' Step 6 has no screenshot, yet a divider still follows its paragraph, which keeps the
        ' rule that each step before step 7 ends with a divider.
        InsertHelpImageDivider(sBodyText)

        '******************************
        ' Step 7 - Generate Patterns
        '******************************
        InsertHelpH4("Step 7 - Generate Initial Patterns", sBodyText)

        ' The lead-in names a count of methods, and the list below holds exactly three items, so
        ' the text and the list must change together.
        InsertHelpRow("There are three methods for generating initial patterns in Pattern Design.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each of the three items is a long sentence split over continuation lines. The text after
        ' each break starts with a space, so the joined words never touch.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Draft patterns from scratch on the Pattern Design drawing screen using the drawing and editing tools.  This method is the most time-consuming and requires pattern drafting skills" &
                               " and knowledge of trigonometry.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Trace patterns from digital photos.  This method is fairly easy and useful if you have an existing library of paper patterns you wish to use in the program.  Review the article on Tracing Patterns for" &
                               " additional details.", sBodyText)

        ' This item spans three literals, and the second begins with two spaces to keep the
        ' sentence spacing used elsewhere.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Generate and save custom-sized patterns in the Cameo Fit Garments module.  The Fit Garments module comes with Pattern Design and includes a wide variety of basic patterns for men, women, and children." &
                               "  These basic pattern shapes will greatly improve the speed, accuracy, and efficiency of the pattern making process.  The Pattern Design project takes you through the process of creating and saving a fit garment as the initial pattern for creating" &
                               " a style.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Fit Garments
        '*******************************
        sImageName = sImagePath & "learning\pds\fgwomen.png"
        ' The article ends on this image with no trailing divider, unlike steps 1 to 6. The caller
        ' gets back body text whose last element is the fit-garments screenshot.
        PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Module")

    End Sub


    '*******************
    ' Navigation
    '*******************
    Friend Sub PDSNavigation(ByRef sBodyText As String)

        ' The navigation article starts one level higher, with an H2, and groups its topics under
        ' H3 headings. All content is appended to sBodyText in the order of these calls.
        InsertHelpH2("Navigating Pattern Design", sBodyText)

        '*******************
        ' Pattern Design
        '*******************
        InsertHelpH3("Pattern Design Screen", sBodyText)

        ' Bullet list describing the screen layout. It is opened with the shared span and closed
        ' before the first screenshot.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pattern Design screen consists of several drop-down menus across the top of the screen, a top and side toolbar, a command line, a drawing area, and a status bar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "All commands can be accessed in the drop-down menus.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also access each command from the top and side toolbars.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "As you move the cursor slowly over each button, the name of the command will appear.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "As a shortcut, you can also start a command by typing its two letter command code.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Each command code can be found in the drop-down menu next to command or on the command reference card found on the Help screen.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '***********************
        ' Menus
        '***********************
        sImageName = sImagePath & "learning\pds\nav\navdropdownmenus.png"
        ' Three screenshots follow the list one after another, each followed by a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Drop-down Menus")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Pattern Design
        '**********************
        sImageName = sImagePath & "learning\pds\nav\navpds.png"
        ' Reuses the same navpds.png file that PDSSteps places, here with a caption for the
        ' toolbars view, so replacing that file changes both articles.
        PlaceArticleImageBelow(sBodyText, sImageName, "Top and Side Toolbars")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Draw Area
        '**********************
        sImageName = sImagePath & "learning\pds\nav\navdrawingarea.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drawing Area")

        InsertHelpImageDivider(sBodyText)

        '***********************
        ' Commands
        '***********************
        InsertHelpH3("Selecting a Command", sBodyText)

        ' As in PDSSteps, the counted lead-in must agree with the length of the list that follows,
        ' which is three items here.
        InsertHelpRow("There are three ways to select a command:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The drop-down menus.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The top and side toolbars.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The two-letter keystroke combination.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '**********************
        ' 2-Letter Commands
        '**********************
        sImageName = sImagePath & "learning\pds\nav\navtwolettercmds.png"
        ' The two command screenshots are placed back to back, with a divider after each.
        PlaceArticleImageBelow(sBodyText, sImageName, "Two Letter Command Codes")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Commands
        '**********************
        sImageName = sImagePath & "learning\pds\nav\navcommands.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Selecting Commands")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Status Bar
        '**********************
        InsertHelpH3("Status Bar", sBodyText)

        ' This section has no list, so no Create and End pair is needed, and the image follows the
        ' paragraph directly.
        InsertHelpRow("The status bar at the bottom of the screen displays the current drawing name, and the global settings for object color, style, and width.", sBodyText)

        '*******************************
        ' Status Bar
        '*******************************
        sImageName = sImagePath & "learning\pds\nav\navstatusbar.png"
        ' The same navstatusbar.png is placed again by PDSSettings with a different caption.
        PlaceArticleImageBelow(sBodyText, sImageName, "Status Bar -Object Type, Color, Style, and Width")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Command Line
        '**********************
        InsertHelpH3("Command Line", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Doubled quote marks inside the literal become single quote characters in the emitted
        ' class attribute, so the span tags come out well formed. COMMAND LINE and LEFT are both
        ' wrapped in the txt-dkbluebold class.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once a command has been selected, instructions for using the command will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> located near the top <span class=""txt-dkbluebold"">LEFT</span> corner" &
                               " of the drawing screen just below the top toolbar.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">COMMAND LINE</span> will guide you through using all the commands.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Following the instructions that appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> is crucial to the accurate execution of each command.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Command Line
        '*******************************
        sImageName = sImagePath & "learning\pds\nav\navcommandline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Command Line")

        InsertHelpImageDivider(sBodyText)

        '**********************
        ' Dockers
        '**********************
        InsertHelpH3("Dockers", sBodyText)

        InsertHelpRow("Docker screens will appear when more information is needed for the chosen command.  Press the X in the upper right corner of the docker screen to close the docker, when necessary.", sBodyText)

        '***************************
        ' Dockers
        '***************************
        sImageName = sImagePath & "learning\pds\nav\navdockers.png"
        ' The navigation article ends on the dockers screenshot, with no divider after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Dockers")
    End Sub

    '************************
    ' Clicking and Snapping*
    '************************
    Friend Sub PDSClickSnap(ByRef sBodyText As String)

        ' Starts at H3 level with no H2 of its own, unlike PDSNavigation, which opens with an H2.
        InsertHelpH3("Clicking vs Snapping", sBodyText)

        ' The introductory paragraph comes before the list, so the list items read as the details
        ' of the two actions it names.
        InsertHelpRow("There is one concept essential to the successful use of the Pattern Design module:  Clicking and Snapping. Some commands require CLICKING on an object or anywhere inside the drawing screen and other commands require SNAPPING to an existing point on the screen.  It is critical that these instructions be followed every time.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Clicking is indicated when the program needs input but finding an exact point is not critical.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To <strong>CLICK</strong>, press down on the LEFT mouse button and then, without dragging the mouse, let up the LEFT mouse button.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Snapping is indicated when an exact location or point is required to execute the command.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To <strong>SNAP</strong>, move the cursor near the object or point and press down on the RIGHT mouse button and then let up the RIGHT mouse button.  The right mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the Command Line for instructions on when to CLICK and when to SNAP.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '**************************
        ' Clicking and Snapping
        '**************************
        sImageName = sImagePath & "learning\pds\concepts\clicksnap2.png"
        ' Two images close the section with one divider between them. There is no divider after
        ' the second image, so whatever is appended next follows it directly.
        PlaceArticleImageBelow(sBodyText, sImageName, "Mouse Buttons")

        InsertHelpImageDivider(sBodyText)

        '*******************************
        ' Clicking and Snapping
        '*******************************
        sImageName = sImagePath & "learning\pds\concepts\clicksnap.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Click/Snap on Command Line")
    End Sub

    '*****************************
    ' Direct Distance Entry*
    '*****************************
    Friend Sub PDSDDE(ByRef sBodyText As String)

        InsertHelpH3("Direct Distance Entry", sBodyText)

        ' The intro ends with a colon and leads straight into the list opened next. The literal is
        ' split after the word to, and the continuation starts with a space.
        InsertHelpRow("<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry allows you to draw, edit, and move objects to" &
                     " exact dimensions or locations.  To draw a line of a specific length using <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' An explicit underscore carries the argument list past the line break. The break falls
        ' before a comma, where implicit line continuation is not allowed.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Line (LI) from the Create menu and <span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first point." _
            , sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag the mouse in the direction to draw the line.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "On the keyboard, type the desired length of the line and press <span class=""txt-dkbluebold"">ENTER</span>.  The length entered will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> and the line will be drawn the specified length.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry will work the same way for moving objects specific distances.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the <span class=""txt-dkbluebold"">COMMAND LINE</span> for <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry prompts in other tools.", sBodyText)

        EndBulletListRowHTML(sBodyText)


        '*******************************
        ' Direct Distance Entry
        '*******************************
        sImageName = sImagePath & "learning\pds\concepts\directdistance1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Direct Distance on the Command Line")

        InsertHelpImageDivider(sBodyText)

        '*******************************
        ' Direct Distance Entry
        '*******************************
        sImageName = sImagePath & "learning\pds\concepts\directdistance2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Type Distance on Command Line")
    End Sub

    '*************************
    ' Special Keys
    '************************
    Friend Sub PDSKeys(ByRef sBodyText As String)

        ' Special-keys section built in three parts: the main key list, SHIFT and CTRL. Each part
        ' is a text block followed by its screenshot, with a divider between parts but none after
        ' the last.
        InsertHelpH3("Special Keys", sBodyText)

        InsertHelpRow("There are several keys on the keyboard that have special functions.  These keys are listed below.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' As in PDSDDE, the underscore carries the call past a line break that falls before a
        ' comma. The blank line after it produces nothing.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ENTER KEY:</span> Press the <span class=""txt-dkbluebold"">ENTER</span> key to complete <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry or when prompted on the <span class=""txt-dkbluebold"">COMMAND LINE</span>." _
            , sBodyText)


        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SPACE BAR:</span> To speed the editing process, press the <span class=""txt-dkbluebold"">SPACE BAR</span> to repeat the last command.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ESCAPE KEY:</span> Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to indicate completion of a task or to abort a command.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DELETE KEY:</span> Select objects to be erased and press the <span class=""txt-dkbluebold"">DELETE</span> key to remove them from the drawing.", sBodyText)

        ' The ALT item is split into two literals, and the continuation starts with the comma that
        ' follows the words button down.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ALT KEY:</span> To PAN the screen, press the <span class=""txt-dkbluebold"">ALT</span> key, <span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">LEFT</span> mouse button down" &
            ", and drag the mouse in the direction you wish to move the screen.  Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to end Pan.", sBodyText)
        ' Closes the main key list. SHIFT and CTRL get their own rows and lists below rather than
        ' being items of this list.
        EndBulletListRowHTML(sBodyText)

        '************************
        ' Special Keys
        '************************
        sImageName = sImagePath & "learning\pds\concepts\keyboard.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Special Keys")

        InsertHelpImageDivider(sBodyText)

        ' SHIFT is introduced by its own row and then a list, so it renders as a separate block
        ' under the keyboard image rather than as an item of the earlier list.
        InsertHelpRow("<span class=""txt-dkbluebold"">SHIFT KEY</span>: The <span class=""txt-dkbluebold"">SHIFT</span> key is used to build selection sets.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down and <span class=""txt-dkbluebold"">CLICK</span> on an object one at a time to SELECT or DESELECT it.", sBodyText)

        ' RED is wrapped in txt-redbold, a class separate from the blue one used for key names.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Objects will turn <span class=""txt-redbold"">RED</span> as they become selected.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Objects MUST BE SELECTED before they can be edited.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '********************
        ' Shift key
        '********************
        sImageName = sImagePath & "learning\pds\concepts\shiftkey.png"
        ' This shiftkey.png comes from learning\pds\concepts. PDSSelect places a different file
        ' with the same name from the Manage folder.
        PlaceArticleImageBelow(sBodyText, sImageName, "Select - Shift Key")

        ' The divider separates the SHIFT block from the CTRL block.
        InsertHelpImageDivider(sBodyText)

        '*****************************
        ' Control Key
        '*****************************

        InsertHelpRow("<span class=""txt-dkbluebold"">CTRL KEY</span>:  Hold the <span class=""txt-dkbluebold"">CTRL</span> key down to draw a perfectly straight line.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CTRL</span> key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical.", sBodyText)

        ' Doubled quote marks inside the literal put real quote characters around trap angle in
        ' the output.
        AppendBulletItemHTMLArrow(GetArrowColor(), "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)

        ' Quotes appear on both sides of a span, so the output has a quote character, the green
        ' span holding SNAP, and then another quote. Each doubled pair in the source yields one
        ' quote.
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""<span class=""txt-dkgreenbold"">SNAP</span>"" exactly horizontal or vertical.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Release the <span class=""txt-dkbluebold"">CTRL</span> key to <span class=""txt-dkbluebold"">CLICK</span> to place a point or <span class=""txt-dkbluebold"">ENTER</span> a distance.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*****************************
        ' Control Key
        '*****************************
        sImageName = sImagePath & "learning\pds\concepts\controlkey.png"
        ' The keys article ends on the control-key image, with no divider after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Ortho Mode - Control Key")

    End Sub

    '*************************************
    ' Object Management*
    '*************************************
    Friend Sub PDSObjectMgt(ByRef sBodyText As String)

        ' Object management section: five plain rows, the objects-menu image, then a fourteen-item
        ' list of object types and a closing image.
        InsertHelpH3("Object Management", sBodyText)

        InsertHelpRow("The Cameo Pattern Design module is designed around a system of object types.  These object types will organize your pattern shapes into meaningful parts that can be hidden and displayed As desired.", sBodyText)

        InsertHelpRow("You can also Select, print, and erase objects by type. Designation of object types will be required for tools in other Cameo modules to function.", sBodyText)

        ' The whole row is wrapped in strong tags, so this requirement stands out from the
        ' surrounding rows.
        InsertHelpRow("<strong>If you will be creating pattern files for Cameo Grading, Made to Fit, or Marker Layout, you must follow this Object management scheme.</strong>", sBodyText)

        InsertHelpRow("The Change Object Properties (CH) command under the Utilities menu can be used at any time to change the type designation of an object.", sBodyText)

        InsertHelpRow("To show or hide objects, choose Object Manager (OM) from the Objects menu.", sBodyText)

        '********************************
        ' Objects Menu
        '********************************
        sImageName = sImagePath & "learning\pds\menus\objectsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Menu")

        InsertHelpImageDivider(sBodyText)

        ' Lead-in row for the type list. Unlike the counted lead-ins in other articles, it gives
        ' no number, so adding or removing a type needs no change here.
        InsertHelpRow("The following object types are in Pattern Design:", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each item puts the type name and its colon inside strong tags, followed by two spaces
        ' and the description.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Sew Lines:</strong>  Internal lines that indicate the pattern stitching lines.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Cut Lines:</strong>  Outside edges Or boundary of a pattern used as a guide for cutting out the pattern.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Internal Lines:</strong>  Objects that are part of the pattern but Not part of the boundary typically used For pattern marking purposes.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Cut Outs:</strong>  Objects that are Not part of the pattern boundary which are cut.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Drill Holes:</strong>  Circles used to indicate a hole that Is punched in the fabric; often used for pocket placement Or button markings.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Dart Legs:</strong>  Objects that form a dart.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Grainlines:</strong>  Lines used to define the horizontal axis of a pattern during marker layout; this line Is usually placed parallel to the fabric selvages.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Grade Lines:</strong>  Lines that defines an alternate grainline about which to grade a pattern.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Stripe Lines:</strong>  Lines used for alignment of patterns on striped fabric during marker layout.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Plaid Lines:</strong>  Lines used for alignment of patterns to a plaid fabric during marker layout.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Mirror Lines:</strong>  Lines that are used to divide two symmetrical parts of the same pattern.  ", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Fold Lines:</strong>  Lines that designates a pattern to be cut on the fold of the fabric.", sBodyText)

        ' The notches item is split so the final letter V lands in a second literal that begins
        ' with a space.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Notches:</strong>  Notches are shapes used to mark a location on a pattern that matches to a location on another pattern; Pattern Design provides notch shapes - Slit, T, U, And" &
                                 " V.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Symbols:</strong>  User created  And installed symbols including buttonhole markings, grainlines, etc.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Object Manager
        '*******************************
        sImageName = sImagePath & "learning\pds\manage\objectmanager.png"
        ' The Object Manager screenshot closes the section, with no divider after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Object Manager")
    End Sub

    '********************
    ' Point Types*
    '********************
    Friend Sub PDSPointTypes(ByRef sBodyText As String)

        ' Point types: an H3, a row naming both types, then one H4 block per type, each with a
        ' row, a list and an image. A divider separates the two blocks.
        InsertHelpH3("Point Types", sBodyText)

        ' The literal contains an en dash character, so the source file's encoding must keep that
        ' character intact for it to reach the output.
        InsertHelpRow("Pattern Design uses two different point types to aid in the editing process – <span class=""txt-dkbluebold"">CONSTRUCTION</span> points and <span class=""txt-dkbluebold"">STANDARD</span> points.", sBodyText)


        InsertHelpH4("Construction Points", sBodyText)

        ' Doubled quotes around x put real quote characters into the text.
        InsertHelpRow("<span class=""txt-dkbluebold"">CONSTRUCTION</span> points appear as a tiny ""x"" on each object and do not print.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Moving <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will change the shape or the location of the object on the screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">CONSTRUCTION</span> points cannot be deleted without deleting the object.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The display of the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points can be turned off and on under the Utilities menu.", sBodyText)

        ' The longest item of the list, naming the construction points for each shape in a single
        ' literal, with semicolons between shapes.
        AppendBulletItemHTMLArrow(GetArrowColor(), "They mark the start point and end point of each line; the start point, mid point, and end point of each arc, the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '******************************************
        ' Construction Points
        '******************************************
        sImageName = sImagePath & "learning\pds\concepts\cp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Construction Points")

        ' The divider separates the construction-point block from the standard-point block.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Standard Points", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">STANDARD</span> points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Just like lines, arcs, circles, and rectangles, <span class=""txt-dkbluebold"">STANDARD</span> points can be moved separately and deleted.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "These points will appear as a small cross shape and can be printed and plotted.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The Locate Points and Locate Mid Point tools place  <span class=""txt-dkbluebold"">STANDARD</span> points on the screen.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Standard Points
        '*******************************
        sImageName = sImagePath & "learning\pds\concepts\sp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Standard Points")
    End Sub

    '****************************************
    ' Setting Object Properties*
    '****************************************
    Friend Sub PDSSettings(ByRef sBodyText As String)

        ' The only article in this module that uses both list kinds. It has a bullet list for the
        ' settings of new objects and, further down, a numbered list for changing existing ones.
        InsertHelpH3("Setting Object Properties", sBodyText)

        InsertHelpH4("Object Settings", sBodyText)

        InsertHelpRow("Object settings such as color, style, and width can be used to help organize complex drawings and speed selecting and editing objects.", sBodyText)


        ' Bullet list for new-object settings. It is closed before the note below, so the note is
        ' not placed inside it.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To set the color, style and width of all objects, choose <span class=""txt-dkbluebold"">OBJECT SETTINGS (OP)</span>.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired color from the color picker.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired style (solid, dashed, etc.) and width and press Apply.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '***********************
        ' Note
        '***********************
        InsertHelpNoteHTML("These settings only affect <span class=""txt-dkbluebold"">NEW</span> objects" &
                            " placed in the drawing.  See <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span> to change settings for existing objects.", sBodyText)

        '*******************************
        ' Objects Menu
        '*******************************
        sImageName = sImagePath & "learning\pds\Menus\objectsmenu.png"
        ' The objects-menu screenshot is also placed by PDSObjectMgt. Here three images follow in
        ' sequence, each followed by a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Menu")

        InsertHelpImageDivider(sBodyText)

        '***************************
        ' Object Settings
        '***************************
        sImageName = sImagePath & "learning\pds\Manage\objsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Global Object Settings")

        InsertHelpImageDivider(sBodyText)

        '*******************************
        ' Status Bar
        '*******************************
        sImageName = sImagePath & "learning\pds\nav\navstatusbar.png"
        ' Reuses the navigation article's status-bar image, with a caption that points to its
        ' object-settings part.
        PlaceArticleImageBelow(sBodyText, sImageName, "Object Settings on the Status Bar")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Change Object Properties", sBodyText)

        ' Numbered list row, opened with True as the first argument and sColSpan as the span, as
        ' in PDSMoveObjects. Its items are added with AppendNumberedListItemHTML, which takes no
        ' colour argument, unlike the bullet items.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To change the properties of existing objects, select the desired objects to change and choose <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span>." _
            , sBodyText)

        AppendNumberedListItemHTML("Check the boxes next to each setting to change.", sBodyText)

        AppendNumberedListItemHTML("Make the desired changes and press Apply.", sBodyText)

        ' Only EndNumberedListRowHTML, not the bullet End call, closes this list.
        EndNumberedListRowHTML(sBodyText)

        '********************************
        ' Change Object Properties
        '********************************
        sImageName = sImagePath & "learning\pds\Manage\ChangeObjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Object Properties")


    End Sub

    '**********************
    ' Selecting Objects*
    '**********************
    Friend Sub PDSSelect(ByRef sBodyText As String)

        ' Selecting objects: an intro row, the select-menu image, a nine-item tools list followed
        ' by two images, then a SHIFT-key list with a final image.
        InsertHelpH3("Selecting Objects", sBodyText)

        InsertHelpRow("To perform editing commands, objects must first be selected.  Selecting the correct objects is critical to obtaining the desired results.", sBodyText)

        '***************************
        ' Select Menu
        '***************************
        sImageName = sImagePath & "learning\pds\menus\selectmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Menu")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Selection Tools", sBodyText)

        ' The last five items each wrap a command name and its two-letter code in one blue span.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">SELECTION ARROW</span> is the default drawing mode.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To select objects one at a time, <span class=""txt-dkbluebold"">CLICK</span> on them with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select several at once by dragging a selection window around a group of objects.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "When the objects are selected, they will change to the color <span class=""txt-redbold"">RED</span>.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT ALL (SA)</span> selects all visible objects in the drawing.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT CROSSING (SC)</span> selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT BY COLOR (CS)</span> selects all objects the same color as the first selected object.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT OBJECTS (BF)</span> selects all objects that match the objects, such as lines or arcs, checked on the Select Objects docker.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT OBJECT TYPES (TF)</span> selects all objects that match the types, such as sew lines or cut lines, checked on the Select Object Types docker.", sBodyText)


        EndBulletListRowHTML(sBodyText)

        '***************************
        ' Select Window
        '***************************
        sImageName = sImagePath & "learning\pds\Manage\selectwindow.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Window")

        InsertHelpImageDivider(sBodyText)

        '***************************
        ' Select Objects by Type
        '***************************
        sImageName = sImagePath & "learning\pds\Manage\selectobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Objects by Type")

        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Shift Key to Select", sBodyText)

        ' Second list of this section, covering how SHIFT builds and trims selection sets. It
        ' follows the two tool screenshots.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button to build selection sets.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "To deselect objects, hold down the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> on the object with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '********************
        ' Shift key
        '********************
        sImageName = sImagePath & "learning\pds\Manage\shiftkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "SHIFT key to Select Multiple Objects")


    End Sub

    '***************************
    ' Moving Objects*
    '***************************
    Friend Sub PDSMoveObjects(ByRef sBodyText As String)

        ' The move section is a single numbered list of five steps, with no intro row, followed by
        ' one image.
        InsertHelpH3("Moving Objects", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("To move objects, select the objects to move.", sBodyText)

        AppendNumberedListItemHTML("The cursor style will change from the white selection arrow to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)

        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to a point on any of the objects.", sBodyText)

        AppendNumberedListItemHTML("Drag the mouse in the direction to move the selected objects.", sBodyText)

        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to move the objects.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        '************************
        ' Move Objects
        '************************
        sImageName = sImagePath & "learning\pds\Manage\moveobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Objects Cursor")
    End Sub

    '****************************
    ' Object Blocking*
    '****************************

    Friend Sub PDSGroupObjects(ByRef sBodyText As String)

        ' Grouping section: an H3, then an H4 block for grouping and another for ungrouping, each
        ' with a row and a bullet list. One shared screenshot at the end covers both blocks.
        InsertHelpH3("Grouping Objects", sBodyText)

        '**********************
        ' Group Objects
        '**********************
        InsertHelpH4("Group Objects (CTRL-G)", sBodyText)

        ' Two blue spans mark the command name and the word blocks. The sentence continues in a
        ' second literal that starts with a space.
        InsertHelpRow("<span class=""txt-dkbluebold"">GROUP OBJECTS (CTRL G)</span> <span class=""txt-dkbluebold"">blocks</span> groups of objects so they act as one object." &
                      " Group Objects also prepares pattern pieces so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the objects to be grouped.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">GROUP OBJECTS (GP)</span>.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The selected objects will be grouped and can be moved around on the drawing palette and print screen as one unit.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will disappear when the pattern has been grouped successfully.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "An asterisk will appear in the center of grouped objects.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Grouped objects cannot be edited into other shapes. UnGroup Objects must be used to edit objects.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' The note comes after the closed list and before the UnGroup heading, so it belongs to
        ' the Group block.
        InsertHelpNoteHTML("To move patterns around on the Print screen, patterns <strong>MUST</strong> be grouped separately.", sBodyText)

        '***********************
        ' UnGroup Objects
        '***********************

        InsertHelpH4("UnGroup Objects (CTRL-U)", sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL U)</span> is used to <span class=""txt-dkbluebold"">unblock</span> pattern pieces that have been grouped so they can be edited.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the grouped objects to be ungrouped.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL-U)</span>.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "The objects will be ungrouped and ready for editing.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "If the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points (CP) are turned on and grouped objects are ungrouped, you will now see the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '***************************
        ' Group Objects
        '***************************
        sImageName = sImagePath & "learning\pds\Manage\groupobjects.png"
        ' A single image covers both blocks. It is placed after the UnGroup list and ends the
        ' section without a divider.
        PlaceArticleImageBelow(sBodyText, sImageName, "Grouped and Ungrouped Objects")
    End Sub

    '*********************************
    ' Closing Pattern Boundaries*
    '*********************************
    Friend Sub PDSClosedBoundaries(ByRef sBodyText As String)
        ' Boundaries article: an H2 title, an intro row, a first image, then a list of checks and
        ' two more images. Unlike most sections here, an image comes before the list.
        InsertHelpH2("Closing Boundaries", sBodyText)

        InsertHelpRow("During the pattern making process, it is easy to get small gaps between the lines and arcs that make up the boundaries of the patterns.  The Offset and Seam Allowance tools often create gaps in the sew lines" &
                         " and cut lines of the patterns.  The Grading and Made to Fit processes will move along more smoothly if these gaps are closed.", sBodyText)

        '*******************************
        ' Gaps in the Cut Lines
        '*******************************
        sImageName = sImagePath & "learning\mtf\boundary1.png"
        ' Images for this article come from learning\mtf rather than learning\pds.
        PlaceArticleImageBelow(sBodyText, sImageName, "Gaps in the Cut Lines")

        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' These calls put each argument on its own line. Implicit continuation after the commas
        ' makes this legal without underscores.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "In the Pattern Design module, BEFORE adding seam allowances, zoom closely into the sew lines that comprise the boundaries of each pattern and examine the shape.",
            sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Look for end points of lines and arcs that are not joined.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "The appearance of the construction points will often indicate gaps in the boundaries.",
            sBodyText)

        ' Doubled quotes put literal quote marks around the word darker in the output.
        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Construction points that look ""darker"" on the screen, will likely have a gap in the boundary.",
            sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Use the Move Point, Snap Near Point, and Intersect commands to close any gaps.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(),
            "Repeat this process, AFTER adding seam allowances using either the Offset (OF) tool or the Seam Allowance (SL) tool.",
            sBodyText)

        ' The list is closed before the two remaining images.
        EndBulletListRowHTML(sBodyText)

        '*******************************
        ' Zoom in to Reveal Gaps
        '*******************************
        sImageName = sImagePath & "learning\mtf\boundary2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zoom In to Reveal Gaps")

        InsertHelpImageDivider(sBodyText)

        '*******************************
        ' Gaps Removed
        '*******************************
        sImageName = sImagePath & "learning\mtf\boundary3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Gaps Removed")

        ' The only trailing divider in this module that depends on a condition: it is emitted only
        ' when the global gbPrintDoc is True at call time. Otherwise the article ends on the
        ' gaps-removed image with no divider.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    '****************************
    ' Creating Proper Patterns*
    '****************************
    Friend Sub PDSProperPatterns(ByRef sBodyText As String)

        ' Proper-patterns article: an H2 title, intro rows and a note, then two H4 steps, each
        ' made of a row and a bullet list. It ends on a closed list rather than an image.
        InsertHelpH2("Creating Proper Patterns", sBodyText)

        InsertHelpRow("The <strong>Cameo Apparel Softare System</strong> contains all of the tools you need to create well-formed production patterns quickly and efficiently.", sBodyText)

        InsertHelpNoteHTML("pattern making skills are required to create well-formed patterns" &
        " in Pattern Design.  Cameo cannot teach you how to be a pattern maker, pattern grader, or marker maker.  The software will provide you with all the tools to perform these skills well; however," &
        " your patterns will only" & vbTab & "be as good as your skills.", sBodyText)

        ' The matching recommendation in PDSSteps is written as a note, but here it is an ordinary
        ' row.
        InsertHelpRow("If you are new to computerized pattern making, we recommend our textbook - <i>Digital Flat Pattern: The Apparel Designer's Handbook</i>.  <i>Digital Flat Pattern </i>was created to work directly" &
        " with the tools in Cameo to teach you how to make patterns on the comptuer.  You can get information about <i>Digital Flat Pattern</i> on our website at patternbooks.example", sBodyText)

        InsertHelpRow("This article outlines some of the steps for creating accurate, well-formed patterns.", sBodyText)

        '***********************************************
        ' Use Best Practices
        '***********************************************
        InsertHelpH4("Step 1 - Best Practices", sBodyText)

        InsertHelpRow("In order to create well-formed patterns for Made to Fit, Grading, and Marker Layout, we recommend the following as best practices.", sBodyText)

        ' Eight-item list. Three of the items span two literals each, with the second part
        ' starting with a space.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save your pattern files in an organized file structure.  This practice will help you create pattern libraries that are more reusable.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Learn the Pattern Design shortcuts, special keys, and two-letter commands.  These shortcuts will greatly speed the design and editing process.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Close all pattern boundaries using the SNAP function on the RIGHT mouse button.  See the Pattern Design article on Clicking vs. Snapping.  Use the Zoom tools to zoom in on intersections" &
                                " of objects in Pattern Design to see if the boundary objects are connected.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Review your pattern files for any invalid or stray objects.  Use the Object Information (OI) feature in Pattern Design to identify objects with zero lengths. These objects can cause problems when resizing" &
                                " in Made to Fit or Grading.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the pattern shape with as few objects as necessary.  Combines lines and arcs wherever possible.  This practice will reduce the number of tags and rules required for Made to Fit and Grading.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Make copies of each pattern on the Pattern Design drawing screen and edit the copy instead of the original pattern.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Edit your patterns without seam allowances as much as possible.  After adding the seam allowances, save the patterns under a different file name and keep the original patterns for use in other" &
                                " styles.  This will make it far easier and faster to edit patterns.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "SAVE, SAVE, SAVE your files often.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        '***********************************************
        ' Determine Sample Size
        '***********************************************
        InsertHelpH4("Step 2 - Determining Base or Sample Size Measurements", sBodyText)

        ' The first sentence is wrapped in strong tags inside the literal. The unbolded second
        ' sentence follows in a continuation literal that starts with a space.
        InsertHelpRow("<strong>The key to successful patterns in any pattern making software is the determination of the base or sample size measurements from which the patterns will be generated.</strong>" &
         " If patterns drafted to your sample size measurements do not fit your fit model, they will not fit your customers when sized.", sBodyText)

        ' Six measurement steps, laid out as bullets rather than a numbered list.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Determine the person or dress form that you will use as your fit model(s).", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "If you will be creating patterns for a wide range of sizes (more than five), you will need measurements from at least TWO fit models - one in the middle of the lower range and one in the middle" &
                                " of the upper range of sizes.  Review the article on Determining Base Sizes on the Made to Fit or Grading Home screens.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Take the measurements as instructed in the Cameo Help Guide for your fit model(s).", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Generate, print, and sew the basic patterns in the Fit Garments module as required for your fashion line.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Test the fit of each set of patterns on you fit model(s) and make any changes to the measurements and settings necessary for proper fit.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Once the measurements have been tested and accepted, use the sample size measurements for creating all patterns that will be sized in Made to Fit or Grading.  Using your tested sample" &
                                " measurements will improve the fit of your patterns after sizing in Made to Fit or Grading.", sBodyText)

        ' Closing this list is the last action, so the body text ends with a list row rather than
        ' an image or a divider.
        EndBulletListRowHTML(sBodyText)

    End Sub

End Module
