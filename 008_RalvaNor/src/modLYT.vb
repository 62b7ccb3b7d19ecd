''' <summary>
''' Builds the Marker Layout chapter of the help text by appending headings, paragraphs, arrow
''' bullet lists, notes and screenshots to a string the caller supplies. Each Friend Sub covers one
''' topic and takes that string ByRef, so a caller can run several subs in sequence over one
''' variable; the order of calls sets the order of the sections. Most subs read the global
''' gbPrintDoc flag to switch between printed and on-screen output, which changes the chapter
''' headings, the optional screenshots and the trailing dividers. Image file names are built from a
''' shared folder path and passed with a caption to PlaceArticleImageBelow, using module-level
''' scratch fields that each sub overwrites before use.
''' </summary>
Module modLYT
    ''' <summary>
    ''' Scratch holder for the most recently built image path. Every sub assigns it just before
    ''' passing it to PlaceArticleImageBelow, so no value carries over from one call to the next.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Scratch caption, used only by the subs that pass a variable caption. The other subs pass a
    ''' literal directly, so after those calls this field may still hold an earlier caption.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Images folder under the system path. It ends in a backslash, so the relative names appended
    ''' below start without one. As a ReadOnly module field it is computed once, when the module is
    ''' first initialized. gsSystemPath must therefore already be set by then, and later changes to
    ''' it are not picked up here.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' The same string "3" is passed to every CreateBulletListRowHTML call in this module, so all
    ''' bullet lists here share it and one edit changes them all.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Chapter opener: introduction paragraphs, the home screen image, the task checklist and, on
    ''' screen only, two example markers. In print it also emits the chapter's H1 title, so in a
    ''' printed document this sub belongs first in the chapter's sequence of calls.
    ''' </summary>
    Friend Sub LYTIntro(ByRef sBodyText As String)
        ' Only the printed document gets the numbered chapter heading. On screen the H2 below is
        ' the top heading of this text.
        If gbPrintDoc = True Then
            InsertHelpH1("Chapter 8: Marker Layout", sBodyText)
        End If
        InsertHelpH2("Introduction to Marker Layout", sBodyText)
        InsertHelpRow("Marker Layout provides the means to determine the amount of fabric needed for making a particular garment and creating the cutting guide for laying the patterns efficiently on the fabric.  Marker Layout functions by positioning patterns on a fabric rectangle of a chosen width.", sBodyText)
        InsertHelpRow("A variety of tools such as Copy, Rotate, Tilt and Flip provide the ability to place patterns precisely with little fabric waste.  The length of the layout can be calculated.  The layouts can be printed or plotted in any scale to provide a guide for cutting the patterns.", sBodyText)
        InsertHelpRow("Marker Layout can be used to create sample, client, and production markers with multiple styles and sizes.  Separate layouts can be created for self fabrics, linings, interfacings, etc.", sBodyText)
        sImageName = sImagePath & "homescreens\lythome.png"
        ' The image comes first and its divider follows. This image-then-divider pairing repeats
        ' through the module and separates each screenshot from the content after it.
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Layout Home Screen")
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("The following tasks need to be completed to create a marker layout.", sBodyText)
        ' Opens a bullet list. The AppendBulletItemHTMLArrow calls must sit between this call and
        ' EndBulletListRowHTML. Every list in this module is closed before the next heading,
        ' paragraph or image.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called afresh for each item rather than stored once. These nine items
        ' are repeated word for word in LYTSteps as separate literals, so changing one copy leaves
        ' the other as it is.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the patterns in Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Designate mirror lines and other reference lines in Pattern Design, as required.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a style sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Pattern Sheet in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a materials record in the Style Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Resize in Made to Fit or grade the patterns in Grading, as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the marker in Marker Layout adding styles, graded sizes and quantities, as needed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired material.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose whether to lay all patterns and to align grainlines.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The example marker screenshots appear only in the on-screen help. The printed chapter
        ' goes straight from the checklist to whatever follows. LYTLayingMarkers shows the same
        ' two files again, captioned Sample Marker and Graded Marker.
        If gbPrintDoc = False Then
            'Production Marker
            sImageName = sImagePath & "learning\lyt\LYTgradedmarker.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Production Marker")
            InsertHelpImageDivider(sBodyText)

            'Sample Marker
            sImageName = sImagePath & "learning\lyt\LYTsamplemarker.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Sample Marker")
            InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Create-marker wizard steps followed by two screenshots. Here the captions go through the
    ''' sCaption field rather than literals.
    ''' </summary>
    Friend Sub LYTMarkerSetup(ByRef sBodyText As String)
        InsertHelpH2("Marker Setup", sBodyText)
        InsertHelpH3("To create a layout:", sBodyText)
        ' The wizard steps form one list. The two screenshots follow only after
        ' EndBulletListRowHTML has closed it.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Marker Layout from the Cameo System Manager.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Create Layouts from the Marker Layout screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the views to display in the styles list box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the pattern type for the layout - base patterns, client patterns, or graded patterns.  You can mix and match types in the same layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select a style number in the list box.  The patterns will be displayed in the lower right box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the patterns to include in the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you have selected the graded pattern type, a list box displaying all of the sizes in the size range.  To change the quantity of each size, press the Set Qty button on the toolbar. Enter the quantity and press the Save button.  The quanity will be displayed next to the size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you selected client patterns, a list box displaying all of the clients for the style number.  Select the desired clients from the list box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Add Style.  The style will appear in the list box on the right.  Select and add as many styles as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a style, select the Style Number from the Selected Styles list box and press Delete style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have completed style selection, press Next.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' These images come from the LYT subfolder, unlike the learning\lyt images used by other
        ' subs. All paths are relative to sImagePath.
        sImageName = sImagePath & "LYT\LYT2.png"
        sCaption = "Create Marker Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "LYT\LYTSizeQty.png"
        sCaption = "Set Quantities by Size"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        ' In print, a divider closes the section after the last image. On screen the sub ends on
        ' the image itself. LYTMaterialsSetup, LYTPatternConstraints, LYTProject1 and LYTProject2
        ' end the same way.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Two sub-sections under one H2, each closing with its screenshot: choosing the material, then
    ''' reviewing the setup.
    ''' </summary>
    Friend Sub LYTMaterialsSetup(ByRef sBodyText As String)
        InsertHelpH2("Materials Setup and Review", sBodyText)
        InsertHelpH3("Select Material", sBodyText)
        InsertHelpRow("The material selection will be used to create the initial fabric rectangle.  The width, selvages, and spread type will determine how the fabric rectangle is displayed.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the material group.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the material from the list box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make any changes to the material details as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next to select the material for the layout.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "LYT\LYT3.png"
        sCaption = "Select Layout Material"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' Second H3 under the same H2. Its paragraphs describe the Lay All Patterns and Align
        ' Grainline options that LYTLayingMarkers later describes in use.
        InsertHelpH3("Review Marker Setup", sBodyText)
        InsertHelpRow("Review the marker setup and press Back to make any changes, if necessary.", sBodyText)
        InsertHelpRow("If you wish to lay all of the selected patterns upon the initial creation of the marker, check the Lay All Patterns checkbox.", sBodyText)
        InsertHelpRow("To align the grainline of each pattern as it is placed in the marker, check the Align Grainline on Placement checkbox.", sBodyText)
        ' A second bullet list, listing the grainline conditions. It is opened and closed between
        ' the review paragraphs and the LYT4 screenshot.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Grainlines must have been designated in Pattern Design for this feature to function.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If a pattern has a designated grainline, the pattern will be rotated such that the grainline is parallel to the fabric selvages.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If no grainline is present the pattern will not be rotated upon initial placement but can be rotated with the Rotate tool, if desired.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "LYT\LYT4.png"
        sCaption = "Review Marker Setup"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Explains the constraint settings, then gives the dialog steps and two related commands as
    ''' separate bullet lists, followed by two screenshots.
    ''' </summary>
    Friend Sub LYTPatternConstraints(ByRef sBodyText As String)
        InsertHelpH2("Pattern Constraints", sBodyText)
        InsertHelpRow("Pattern constraints are assigned to each pattern to prevent errors when laying the marker and to control the quality of the finished garment.  Pattern constraints are determined by the characteristics of the specific fabric to be cut and the quality specifications of your company. ", sBodyText)
        InsertHelpRow("Assigning pattern constraints is not required to lay a marker and pattern constraints can be overridden during the marker laying process.", sBodyText)
        InsertHelpRow("Fabric nap, one way designs, stripes, and plaids will all play a part in determining the pattern constraints necessary for the marker.  Pattern constraints include: horizontal or vertical flip, 45, 90, or 180 degree rotation, allow copies, allow scale and scale amount, allow move and move increment, and maximum tilt in degrees.  ", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Doubled quotes are VB's escape for one literal quote. The item text therefore carries a
        ' span with class textHelpLabel around the menu command, and that markup travels inside
        ' the string passed to the helper.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""textHelpLabel"">Set Pattern Constraints</span> from the Layout menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To allow patterns to be flipped (turned upside down or right side up), check the Allow Flip box and then select to allow flip about the horizontal and/or vertical axis.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To allow patterns to rotate, check the Allow Rotate button and choose either 45, 90 or 180 degree rotation. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to allow copies to be placed in the marker.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to allow patterns to be mirrored if a mirror line is present on the pattern.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to allow scale and then set the horizontal and vertical scale amounts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To allow tilt (a change in degrees from the straight grain), enter a value greater than 0 in the Maximum Tilt text box.  We recommend no more than 3 to 5 degrees of tilt to maintain proper drape and hang of the fabric.  Please check your company’s quality specifications for the maximum tilt allowed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Set whether to allow moving the patterns up/down/right/left and set the desired move increment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Apply button once the constraints are set.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' A second list, opened right after the first is closed, holds the two related commands so
        ' they appear apart from the setup steps above.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Show Constraints:</span>  To view the current pattern constraints, choose Show Constraints.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Override Constraints:</span>  To override the existing pattern constraints, press Override Constraints.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Both constraint screenshots use the sCaption field. The first is always followed by a
        ' divider; the second gets one only in print.
        sImageName = sImagePath & "LYT\LYT9.png"
        sCaption = "Pattern Constraints Setup"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "LYT\LYT9a.png"
        sCaption = "Pattern Constraints"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub


    ''' <summary>
    ''' Covers the same tasks as the LYTIntro checklist, but split into single or paired bullets,
    ''' each followed by its screenshot. Every list here is opened and closed around one or two
    ''' items. Several images come from the learning\sm folder rather than learning\lyt.
    ''' </summary>
    Friend Sub LYTSteps(ByRef sBodyText As String)
        InsertHelpH2("Marker Layout Steps", sBodyText)
        InsertHelpRow("The following tasks need to be completed to create a marker layout.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create and save the patterns in Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Designate mirror lines and other reference lines in Pattern Design, as required.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Several files in learning\lyt are used by more than one sub. For example, LYTSetupBase,
        ' LYTMaterial and LYTMarkerSetup also appear in LYTProject1, so renaming one file affects
        ' more than one section.
        sImageName = sImagePath & "learning\lyt\patterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a style sheet in the Style Manager.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\StyleSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a Pattern Sheet in the Style Manager.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\PatternSheet3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create a materials record in the Style Manager.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\MaterialSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Material Sheet")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Resize in Made to Fit or grade the patterns in Grading, as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the marker in Marker Layout adding styles, graded sizes and quantities, as needed.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Three setup screenshots in a row, each with its divider, cover base patterns, graded
        ' patterns and size quantities after the bullet that mentions them.
        sImageName = sImagePath & "learning\lyt\LYTSetupBase.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Setup - Base Patterns")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTSetupGraded.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Setup - Graded Patterns")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTSizeQty.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Setup - Set Size Quantities")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired material.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTMaterial.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Material")
        InsertHelpImageDivider(sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose whether to lay all patterns and to align grainlines.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTMarkerSetup.png"
        ' Unlike the subs that end with a print-only divider, this one ends on the image in both
        ' modes.
        PlaceArticleImageBelow(sBodyText, sImageName, "Review Marker Setup")
    End Sub


    ''' <summary>
    ''' Builds three parts in order. First come placement instructions with two screenshots, then
    ''' length calculation with two screenshots, then a Finished Markers sub-heading with two
    ''' example markers. It has no gbPrintDoc checks, so printed and on-screen output are the same.
    ''' </summary>
    Friend Sub LYTLayingMarkers(ByRef sBodyText As String)
        InsertHelpH2("Lay the Marker", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' One list holds every placement instruction, from what the layout screen shows on opening
        ' through the pan and orthogonal-move keys.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the Lay All Patterns check box was checked, the layout screen will open with the patterns placed above the fabric rectangle.  If the Lay All Pattern check box was not checked, the layout screen will open with only the fabric rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If a top or bottom selvage was entered for the material, the selvages will be drawn on the fabric rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If a stripe or plaid has been created for the selected material, it will show on the fabric rectangle.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the Align grainline on placement box is checked, the patterns will be rotated such that the grainline is parallel to the selvages of the fabric rectangle, IF a grainline is present on the pattern.  Grainlines must have been designated in Pattern Design for this automatic feature to function.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The list box on the right will display each style in the layout and each pattern in each style.  ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you chose styles with graded patterns, a pattern for each size will also be displayed.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select each pattern and move it inside the fabric rectangle placing it in the desired location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on a style in the right list box to select the corresponding pattern in the layout and display a picture of the pattern below the list.  You can double click on any pattern in the list to add another copy of it to the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To PAN, hold the Alt key down, click and hold down the left mouse button and drag the mouse in the direction to pan.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To move orthogonally (exactly vertical or exactly horizontal), hold the control key down while dragging the selected object to the desired location.  Release the Control key and click to place the patterns in their new location.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "See Placement Tools for additional instructions on laying the marker.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' This path is relative to sImagePath like the others, but it points at the lyt folder
        ' directly rather than under learning.
        sImageName = sImagePath & "lyt\LYTMarkerScreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Lay the Marker")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTTools.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Layout Tools")
        InsertHelpImageDivider(sBodyText)

        ' A separate list for the Calculate command. It starts only after the first list's
        ' screenshots have been placed.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To calculate the current layout length, press the Calculate button on the toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The RED line on the right side of the fabric rectangle will move to reflect the position of the right most pattern in the layout.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The current length will be displayed in both inches and centimeters and yards and meters on the status bar at the bottom of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To increase the length of the layout, place additional patterns to the RIGHT of the RED line.  Press Calculate again to move the RED line to the right of the right most patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The two calculation screenshots share the same caption, Calculate Yardage.
        sImageName = sImagePath & "learning\lyt\LYTcalc.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate Yardage")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTcalc1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Calculate Yardage")
        InsertHelpImageDivider(sBodyText)
        ' Reuses the two example marker files that LYTIntro shows on screen only. In print, this
        ' is the only place in the module where the finished markers appear.
        InsertHelpH3("Finished Markers", sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTsamplemarker.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sample Marker")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTgradedmarker.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Graded Marker")
    End Sub


    ''' <summary>
    ''' Opens the projects section with its own H1 in both modes, unlike LYTIntro, whose H1 is
    ''' print-only. The prerequisite note, the intro paragraph and Lesson 1 follow in both modes.
    ''' </summary>
    Friend Sub LYTProject1(ByRef sBodyText As String)
        InsertHelpH1("Marker Layout Projects", sBodyText)
        ' On screen only: a note naming the Cameo Projects Guide, plus its screenshot. The printed
        ' output skips both.
        If gbPrintDoc = False Then
            InsertHelpNoteHTML("The Marker Layout projects can also be found in the Cameo Projects Guide.", sBodyText)
            ' This path is built from gsSystemPath at call time rather than through sImagePath.
            ' While gsSystemPath is unchanged since module initialization, it names the sImagePath
            ' folder plus learning\intro\.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
            InsertHelpImageDivider(sBodyText)
        End If
        ' The strong tags are part of the note text, so the bold markup travels inside the string
        ' given to InsertHelpNoteHTML.
        InsertHelpNoteHTML("<strong> The Pattern Design, Style Sheet, Pattern Sheet, and Material Sheet Projects MUST be completed prior to continuing with the Grading Project.</strong>", sBodyText)
        InsertHelpRow("A sample marker will be created using the skirt file created in the Pattern Design project.  You can choose to use a client file if you have Made to Fit or a graded file if you have Grading.  The process for laying the marker is the same regardless of the file type.", sBodyText)

        ' Lesson 1 holds two H3 steps, each a bullet list followed by screenshots. Its images are
        ' the same files LYTSteps uses for setup, material selection and review.
        InsertHelpH2("Lesson 1:  Create Marker Layout", sBodyText)

        InsertHelpH3("Marker Setup", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Create Markers from the Marker Layout Home screen.  The Marker Layout Set Up screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Enter Cameo 100 as the Marker Name.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Set Women as the Body Type and select Base for the Pattern Type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select Cameo 100 from the Styles List.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Check the Select All button to select all of the patterns in the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Add Style button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Next button.  The Select Material screen will appear.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTSetupBase.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Marker Layout Setup")
        InsertHelpImageDivider(sBodyText)

        ' Second H3 of Lesson 1, covering the material choice and the review screen, with two
        ' screenshots after the list.
        InsertHelpH3("Material Setup", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To choose the material for the marker, select Self as the Material Group from the drop down box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select Denim as the material.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Review Marker Setup screen will appear.  Make sure Lay All Patterns and Align grainline on placement are checked.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next to go to the Layout screen.  ", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTMaterial.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Marker Material")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTMarkerSetup.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Review Marker Layout")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Emits only an H2 and no chapter heading. Its output reads as Lesson 2 only when it follows
    ''' LYTProject1's projects H1 and Lesson 1.
    ''' </summary>
    Friend Sub LYTProject2(ByRef sBodyText As String)
        InsertHelpH2("Lesson 2:  Lay the Marker", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Create the marker layout.  Begin dragging patterns inside the marker rectangle.  Use the Move and Placement tools to place the pieces as shown in Figure 4.  Since the spread type is Flat, you will need two copies of the front and back patterns to complete the style.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Layout Text from the Layout menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Apply button and then press Done.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save when finished laying the patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\lyt\LYTsamplemarker.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Sample Marker")
        ' The closing image is followed by a divider only in print, the same ending as Lesson 1.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)
    End Sub
End Module
