' Builds the help content for marker-layout topics. GetLYTHelpItem takes a topic name and writes
' it as a heading with InsertHelpH1. It then picks a Select Case branch that passes paragraph rows
' and bulleted lists through the caller's sBodyText, which every helper receives ByRef. Pictures
' go through sImageName and sCaption, which are not declared in this method: a branch with several
' pictures places all but the last itself with PlaceHelpImageBelow, and leaves the last in those
' variables for the one call after End Select. Every bullet list is bracketed by
' CreateBulletListRowHTML and EndBulletListRowHTML, and any topic name matching no label falls to
' a default prompt and picture.
Partial Module modHelp
    'LYT comes here

    Friend Sub GetLYTHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' Clears the image name before a branch is chosen. sImageName and sCaption are not
        ' declared in this method, so they keep their values from one call to the next. Without
        ' this reset, a branch that assigned no picture would make the placement after End Select
        ' show the picture from whichever topic was displayed before.
        sImageName = ""
        ' Reset together with the image name, so a caption from an earlier call can never be
        ' paired with a picture from this one.
        sCaption = ""
        ' The heading is written before any branch runs, so every topic begins with its own name
        ' as the title. This includes names that fall to Case Else, where the unmatched name is
        ' still used verbatim as the heading.
        InsertHelpH1(sHelpItem, sBodyText)
        ' The topic name is compared against literal labels. Several branches list two labels,
        ' such as "Calculate" and "Calculate Marker", so both names reach the same text. A name
        ' spelled differently from every label gets the default branch, not an error. Each branch
        ' ends by leaving its final picture in sImageName and sCaption for the shared placement
        ' after End Select.
        Select Case sHelpItem
            ' Three pictures for this topic: the first two are placed inside the branch, and the
            ' third is left for the shared placement after End Select.
            Case "Marker Layout"

                ' sColSpan is not set anywhere in this method; every list in the file passes it
                ' unchanged, so all lists receive whatever value it holds when the help is built.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is called once per item, not once per list, so each bullet gets
                ' whatever the function returns at that moment. sBodyText is handed ByRef to each
                ' helper in turn, so whatever one call writes is visible to the next call and to
                ' the caller.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Marker Layout provides the means to determine the amount of fabric needed for making a particular garment. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Marker Layout functions by positioning patterns on a fabric rectangle of a chosen width.  The length of the layout can be calculated.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The layouts can be printed or plotted in any scale to provide a guide for cutting the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Marker Layout can be used to create sample or production markers. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The Marker Layout Home screen provides access to all Marker Layout functions.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' sImagePath is joined by plain string concatenation, so it needs a trailing
                ' separator. With "Images\" the result is "Images\LYT\LYT1Home.png". With "Images"
                ' it would be "ImagesLYT\LYT1Home.png", which names a folder that is not intended.
                sImageName = sImagePath & "LYT\LYT1Home.png"
                sCaption = "Cameo Home Screen"


                ' PlaceHelpImageBelow is not given sBodyText; it only takes the name and caption
                ' just assigned. Each assignment pair must therefore be placed before the next
                ' pair overwrites it, or the earlier picture is silently dropped.
                PlaceHelpImageBelow(sImageName, sCaption)
                ' This picture is taken from HomeScreens, not the LYT folder. Each path is written
                ' out in full per image and is not derived from the topic.
                sImageName = sImagePath & "HomeScreens\LYTHome.png"
                sCaption = "Cameo Marker Layout Home Screen"


                PlaceHelpImageBelow(sImageName, sCaption)
                ' Deliberately not placed here: the call after End Select shows it. That gives
                ' three PlaceHelpImageBelow calls in total for "Marker Layout".
                sImageName = sImagePath & "LYT\LYT1.png"
                sCaption = "Cameo Markers"

            ' Two separate lists: prerequisites first, then the creation steps. Each InsertHelpRow
            ' introduces the list after it. Each list is closed before the next row is written, so
            ' the two lists are never nested.
            Case "Create Markers"
                InsertHelpRow("Prior to creating a layout, complete the following tasks:  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Create patterns in Pattern Design or one of the Pattern Libraries.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Create a style sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Create a pattern sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Create a materials record in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Alter or grade the patterns, as desired.", sBodyText)
                EndBulletListRowHTML(sBodyText)


                ' The second introductory row starts only after the prerequisite list has been
                ' closed by EndBulletListRowHTML.
                InsertHelpRow("To create a layout:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Marker Layout from the Cameo System Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Create Layouts from the Marker Layout screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the views to display in the styles list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the pattern type for the layout - base patterns, client patterns, or graded patterns.  You can mix and match types in the same layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select a style number in the list box.  The patterns will be displayed in the lower right box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the patterns to include in the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If you have selected the graded pattern type, a list box displaying all of the sizes in the size range.  To change the quantity of each size, select the size in the list box, enter the quantity and press the Set Qty button.  The quanity will be displayed next to the size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If you selected client patterns, a list box displaying all of the clients for the style number.  Select the desired clients from the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Add Style.  The style will appear in the list box on the right.  Select and add as many styles as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a style, select the Style Number from the Selected Styles list box and press Delete style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have completed style selection, press Next.", sBodyText)


                EndBulletListRowHTML(sBodyText)
                ' Only one picture for this topic. Nothing is placed inside the branch; this pair
                ' is shown by the shared placement after End Select.
                sImageName = sImagePath & "LYT\LYT2.png"
                sCaption = "Create Marker Screen"
            ' Two labels for one topic, so either name produces identical text and the same LYT3
            ' picture.
            Case "Material Selection", "Marker Material Selection"
                ' An introductory row precedes the steps list; the list itself holds only the four
                ' selection steps.
                InsertHelpRow("The material selection will be used to create the initial fabric rectangle.  The width, selvages, and spread type will determine how the fabric rectangle is displayed.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the material group.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the material from the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Make any changes to the material details as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Next to select the material for the layout.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "LYT\LYT3.png"
                sCaption = "Select Layout Material"
            ' The rows and bullets here repeat, word for word, the text in the Align Grainlines
            ' and Lay All Patterns branches. Editing one copy leaves the others unchanged, so all
            ' three must be edited together to stay consistent.
            Case "Review Marker Setup"
                InsertHelpRow("Review the marker setup and press Back to make any changes, if necessary.", sBodyText)
                InsertHelpRow("If you wish to lay all of the selected patterns upon the initial creation of the marker, check the Lay All Patterns checkbox.", sBodyText)
                InsertHelpRow("To align the grainline of each pattern as it is placed in the marker, check the Align Grainline on Placement checkbox.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' The grainline bullets sit under the second row, even though both rows come
                ' before the list opens.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Grainlines must have been designated in Pattern Design for this feature to function.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If a pattern has a designated grainline, the pattern will be rotated such that the grainline is parallel to the fabric selvages.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If no grainline is present the pattern will not be rotated upon initial placement but can be rotated with the Rotate tool, if desired.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "LYT\LYT4.png"
                sCaption = "Review Marker Setup"
            ' Two pictures: LYT4a is placed inside the branch, and LYT4b is placed after End
            ' Select. LYT4a is also the first picture of the Lay All Patterns branch, with a
            ' different caption.
            Case "Align Grainlines"
                InsertHelpRow("To align the grainline of each pattern as it is placed in the marker, check the Align Grainline on Placement checkbox.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Grainlines must have been designated in Pattern Design for this feature to function.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If a pattern has a designated grainline, the pattern will be rotated such that the grainline is parallel to the fabric selvages.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If no grainline is present the pattern will not be rotated upon initial placement but can be rotated with the Rotate tool, if desired.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' First of two pictures; placed on the next line, before sImageName is reassigned.
                sImageName = sImagePath & "LYT\LYT4a.png"
                sCaption = "Align Grainline on Placement"
                ' Placed now, because the next assignment would otherwise replace LYT4a before
                ' anything shows it.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT4b.png"
                sCaption = "Patterns Aligned by Grainline"
            ' No bullet list in this branch: it is one row plus two pictures. The second picture,
            ' LYT5, is also the only picture of the Lay Marker branch.
            Case "Lay All Patterns"
                InsertHelpRow("If you wish to lay all of the selected patterns upon the initial creation of the marker, check the Lay All Patterns checkbox.", sBodyText)
                ' Same file as the first Align Grainlines picture, captioned differently here.
                sImageName = sImagePath & "LYT\LYT4a.png"
                sCaption = "Lay All Patterns"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT5.png"
                sCaption = "All Patterns Laid on Marker Screen"

            ' The picture is assigned before the text, unlike most branches. The order makes no
            ' difference, because nothing in this branch reads sImageName; only the placement
            ' after End Select does, once all the bullets have been written.
            Case "Lay Marker"
                sImageName = sImagePath & "LYT\LYT5.png"
                sCaption = "Marker Layout Screen"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' This bullet and the one about aligning grainlines restate options from Review
                ' Marker Setup, so wording changes there may need repeating here.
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
            ' Two labels for the setup topic. The branch writes one list and leaves a single
            ' picture, LYT8, for the shared placement.
            Case "Change Marker Setup", "Marker Setup"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Change Layout Setup from the Setup menu or top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a new marker name, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the fabric width in either decimal inches or centimeters.", sBodyText)
                ' Help text only: no goal length is checked or validated in this method.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Change the goal length, if desired.  A goal length greater than 0 must be entered.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The goal length can be used to indicate fabric yardage available if you want to determine if a particular style can be laid on yardage that you already have.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Enter the top and bottom selvage widths, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the type of spread - flat or folded. Flat goods are laid without being folded.  The selvage will be visible on both sides of the fabric width.  Folded  goods are folded lengthwise down the center.  The selvages are seen only on one side of the fabric width.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Once satisfied with the layout setup, press the Apply button.   A rectangle will be drawn to the specified length and width.  A RED line on the right side of the fabric rectangle will indicate the current length.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "You can change the fabric width and spread type after laying the patterns to determine which fabric width is more suitable.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' The single picture for this topic is placed by the call after End Select.
                sImageName = sImagePath & "LYT\LYT8.png"
                sCaption = "Change Marker Setup"

            ' Two labels for the placement tools topic. The picture is assigned first and shown
            ' only after the whole list is written, so it still appears once, after the text
            ' calls.
            Case "Placement Tools", "Marker Placement Tools"
                ' One picture for the tool list, placed by the shared call after End Select.
                sImageName = sImagePath & "LYT\LYT7.png"
                sCaption = "Marker Layout and Placement Tools"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Inside a Visual Basic string literal, a doubled quote stands for one quote
                ' character, so the helper receives class="textHelpLabel" as ordinary HTML. The
                ' text is handed over as markup, not escaped, so a literal less-than sign or
                ' ampersand in future wording would be taken as HTML too.
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Flip Horizontal and Flip Vertical:</span>  places the pattern right side up or up side down around a horizontal or vertical axis.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Rotate:</span>  rotates the pattern X degrees at a time.  This allows patterns to be placed on the bias, if desired.  Set the degree of rotation in Pattern Constraints.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Copy:</span>  makes one copy of the selected pattern and offsets it from the original.  You can move, flip, and rotate any copy.  You can also add a copy of any pattern by double clicking the pattern name in the right side list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Scale Up/Scale Down:</span>  Makes the selected patterns larger or smaller using the horizontal and vertical amounts set for scaling in Pattern Constraints.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Mirror:</span>  makes a mirror image of the selected pattern, if the pattern contains a mirror line.  See Reference Lines in chapter on the Pattern Design for further details.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Tilt Plus and Tilt Minus:</span> rotates the selected pattern(s) plus or minus one degree at a time.  To tilt a pattern, select the pattern and press the desired Tilt button.  The tilt increments are set in Pattern Constraints.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Move Left, Move Right, Move Up, Move Down:</span> moves the selected patterns in the selected direction using the move increment specified on the Pattern Constraints screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Marry Patterns:</span>  causes two or more selected patterns to behave as a group.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">UnMarry Patterns:</span>  returns patterns in the selected group to acting as independent patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To <span class=""textHelpLabel"">delete</span> a pattern, click on the pattern to select it and press the Delete key or choose Delete Pattern from the Edit menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Use <span class=""textHelpLabel"">Zoom All</span> to view the entire layout and <span class=""textHelpLabel"">Zoom Window</span> to magnify a portion of the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "See Pattern Design for additional information on zooms and editing tools.", sBodyText)
                EndBulletListRowHTML(sBodyText)
            ' Three introductory rows, then two lists back to back. The second list opens only
            ' after the first has closed, so the Show and Override items form their own separate
            ' block.
            Case "Pattern Constraints", "Constraints"
                ' Each InsertHelpRow call is a separate row, so the three paragraphs stay as
                ' distinct rows, not one merged paragraph.
                InsertHelpRow("Pattern constraints are assigned to each pattern to prevent errors when laying the marker and to control the quality of the finished garment.  Pattern constraints are determined by the characteristics of the specific fabric to be cut and the quality specifications of your company. ", sBodyText)
                InsertHelpRow("Assigning pattern constraints is not required to lay a marker and pattern constraints can be overridden during the marker laying process.", sBodyText)
                InsertHelpRow("Fabric nap, one way designs, stripes, and plaids will all play a part in determining the pattern constraints necessary for the marker.  Pattern constraints include: horizontal or vertical flip, 45, 90, or 180 degree rotation, allow copies, allow scale and scale amount, allow move and move increment, and maximum tilt in degrees.  ", sBodyText)
                ' The first list holds the setup steps.
                CreateBulletListRowHTML(sColSpan, sBodyText)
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
                ' The second list, with two items, covers showing and overriding constraints; it
                ' reuses sColSpan like the first.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Show Constraints:</span>  To view the current pattern constraints, choose Show Constraints.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Override Constraints:</span>  To override the existing pattern constraints, press Override Constraints.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Two pictures: LYT9 is placed inside the branch, and LYT9a after End Select.
                sImageName = sImagePath & "LYT\LYT9.png"
                sCaption = "Pattern Constraints Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT9a.png"
                sCaption = "Pattern Constraints"

            ' Two labels. Three pictures: LYT11a and LYT11 are placed inside the branch, and
            ' LYT11b by the shared call.
            Case "Stripes/Plaids", "Stripes/Plaids - Markers"
                ' One row points the reader to the materials topic before the three-item list.
                InsertHelpRow("If a stripe or plaid has been created in Materials Sheets, you can choose show or hide the stripe/plaid as desired.  See the section on the Materials and Vendors for creating stripes and plaids that can be displayed in Marker Layout.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Select Stripe/Plaid:</span>  To select an existing stripe/plaid and display it on the fabric rectangle, choose Select Stripe/Plaid.  Select the desired stripe/plaid from the list box and press the Select button to display it.  Use the Placement tools and zooms to match patterns along stripe or plaid lines.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Show Stripe/Plaid:</span>  If a stripe or plaid has been drawn inside the fabric rectangle, you can press the Hide/Show button to toggle the display of the stripe or plaid.  When the Calculate button is pressed, display of the stripe or plaid will be turned on.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Clear Stripe/Plaid:</span>  To remove an existing stripe/plaid from the fabric layout, press the Clear Stripe/Plaid.  The stripe/plaid will be deleted from the layout.  This command CANNOT be undone.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' First of three pictures; each one is placed before the next assignment
                ' overwrites it.
                sImageName = sImagePath & "LYT\LYT11a.png"
                sCaption = "Select Stripes/Plaids"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT11.png"
                sCaption = "Show/Hide Stripes/Plaids"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT11b.png"
                sCaption = "Stripes/Plaid Layout"
            ' One row, one list of ten items, then two pictures: LYT6 is placed in the branch and
            ' LYT6a after End Select.
            Case "Marker Guides"
                InsertHelpRow("Marker Guides can be used to section off parts of the marker rectangle.  For example, guides can be used to designate areas where patterns should not be laid if there is a flaw in the fabric to be cut.  ", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Marker Guides from the Layout menu. The Marker Guides docker will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To draw a horizontal guideline, enter a value in the horizontal box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The guide will be drawn the entire length of the marker at the designated distance UP from the bottom of the marker.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To draw a vertical guide, enter a value in the vertical box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The guide will be drawn the entire width of the marker rectangle at the designated distance from the LEFT side of the marker rectangle.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Set the desired color and line width and press Apply.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "You can set as many guides as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To hide/show marker guides, choose Hide/Show Marker Guides from the Layout menu.  If the marker guides are visible, they will be hidden but not deleted.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a marker guide, select the guide on the fabric rectangle and press the DELETE key on your keyboard or choose Delete Marker Guide from the layout menu.", sBodyText)
                ' Uses a different span class, txt-dkred, plus an inline strong tag. Like the
                ' textHelpLabel spans, this markup is passed through unchanged to the bullet
                ' helper.
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkred""><strong>NOTE:  </strong></span>  If a vertical guide is desired to mark the current end of the marker, place the vertical guide using the Length on the status bar.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Setup picture placed now; the display picture follows.
                sImageName = sImagePath & "LYT\LYT6.png"
                sCaption = "Marker Guides Setup"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYT6a.png"
                sCaption = "Marker Guides Display"

            ' A single row and no list. The caption is the topic name itself, so with sHelpItem =
            ' "Marker Information" the picture is labeled "Marker Information".
            Case "Marker Information"
                ' Assigned before the text; it is still shown only by the placement after End
                ' Select.
                sImageName = sImagePath & "LYT\LYTInfo.png"
                ' The only branch that builds its caption from the incoming name instead of a
                ' literal.
                sCaption = sHelpItem
                InsertHelpRow("To display a list of all patterns placed in the layout and the number of placements, choose Layout Information from the Layout menu.  You can also view the number of placements of any pattern by selecting in the list box on the right.  The number of placements will be displayed on the bottom status bar.", sBodyText)
            ' One row, one list, one picture. The picture is placed by the shared call.
            Case "Marker Text"
                InsertHelpRow("To add layout text including the finished length, width, spread type, etc., choose Layout Text from the Layout menu.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Check the box next to each text item you want to include.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "You can choose to print or not to print the fabric rectangle, as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "If you choose Company Information, your company logo will also be placed on the layout, if you have one selected.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Set the desired text settings.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press Apply to place the text.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "All text items including the logo can be selected and placed on the layout in the desired location.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Group Layout Text from the Layout menu to group the text prior to printing.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' LYT10 is the only picture for this topic.
                sImageName = sImagePath & "LYT\LYT10.png"
                sCaption = "Marker Text"

            ' Two labels for the same topic, giving one list and one picture, LYT12.
            Case "Calculate", "Calculate Marker"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To calculate the current layout length, press the Calculate button on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The RED line on the right side of the fabric rectangle will move to reflect the position of the right most pattern in the layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "The current length will be displayed in both inches and centimeters and yards and meters on the status bar at the bottom of the screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To increase the length of the layout, place additional patterns to the RIGHT of the RED line.  Press Calculate again to move the RED line to the right of the right most patterns.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Placed by the call after End Select, like every single-picture branch.
                sImageName = sImagePath & "LYT\LYT12.png"
                sCaption = "Calculate Marker Length"


            ' Two pictures: LYT13 is placed in the branch, and LYTMnu1 after End Select. The final
            ' pair, file and caption "Save or Export Marker", is identical to the first picture of
            ' the Save Marker branch.
            Case "Edit Marker"
                InsertHelpRow("Existing marker layouts can be edited and printed at any time.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To edit an marker layout or update the details of an existing marker, select Edit Markers on the Marker Layouts Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired layout.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "You can add notes to the layout at this point and make the layout active or inactive.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Update button to save the layout record.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To edit the existing layout, press the Edit button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Make any desired changes and choose Save from the File drop down menu.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "LYT\LYT13.png"
                sCaption = "Edit Marker"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' Same file and caption as in Save Marker, so the same picture appears under both
                ' topics.
                sImageName = sImagePath & "LYT\LYTMnu1.png"
                sCaption = "Save or Export Marker"

            ' Two labels. Three pictures: LYT14 and LYTMnu2 are placed inside the branch, and
            ' LYT14a by the shared call. That is three PlaceHelpImageBelow calls in all.
            Case "Print Marker", "Print Markers"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To print the layout, choose Print Markers on the Marker Layouts Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the layout to print and choose Print from the top toolbar on the View/Edit/Print Markers screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Print on the Marker Layout screen File drop down menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Print the layout in full, half, quarter scale, or fit to paper as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "See the chapter on Printing/Plotting/Cutting for complete details on using the Print Files and Cut Files screens.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' First picture: placed on the next line, before being overwritten.
                sImageName = sImagePath & "LYT\LYT14.png"
                sCaption = "Print Marker on Edit/Print Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYTMnu2.png"
                sCaption = "Print Marker on Marker Layout Screen"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' Last picture, left for the placement after End Select.
                sImageName = sImagePath & "LYT\LYT14a.png"
                sCaption = "Print Marker on Print Screen"

            ' Two rows, then a note, then a list, then two pictures. The pictures are LYTReprint1,
            ' placed in the branch, and LYTReprint2, placed after End Select.
            Case "RePrint Marker"
                InsertHelpRow("Markers can be reprinted from the Marker Layout Print screen.", sBodyText)
                InsertHelpRow("The Cameo Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.  Reprint Patterns allows you to recall a style that has been previously printed and reprint it.  You can choose to print one or all patterns. ", sBodyText)
                ' The only InsertHelpNoteHTML call in this method. Like the other helpers, it gets
                ' sBodyText ByRef, between the two rows and the list that follows.
                InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout or you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)
                ' The steps list opens only after the note call.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "To reprint graded patterns, choose Print Markers on the Marker Layout Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <strong>RePrint</strong> button on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Select the marker to reprint.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
                ' Inline strong markup is passed through as HTML, the same way as the span markup
                ' in other branches.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <strong>This command CANNOT be undone.</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Press the Done button to return to the Marker Layout Home screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)
                sImageName = sImagePath & "LYT\LYTReprint1.png"
                sCaption = "Reprint on Edit/Print Markers"
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "LYT\LYTReprint2.png"
                sCaption = "Reprint Marker Layout"

            ' One list of three items and two pictures. LYTMnu1 is placed in the branch, and
            ' LYTSave1 after End Select.
            Case "Save Marker"

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Save:</span> To save the current layout in the native Cameo format, press Save.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Export to DXF:</span>  To export the current layout to a standard AutoCAD DXF file, press the Export to DXF button.", sBodyText)
                ' A backslash has no escape meaning in a Visual Basic string, so the folder text
                ' is written exactly as it appears.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Markers saved to the native Cameo LYT format or exported to DXF are saved in the Cameo Styles\Layouts folder.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Same file and caption as the final picture of Edit Marker.
                sImageName = sImagePath & "LYT\LYTMnu1.png"
                sCaption = "Save or Export Marker"
                PlaceHelpImageBelow(sImageName, sCaption)
                ' Last picture, shown by the shared placement.
                sImageName = sImagePath & "LYT\LYTSave1.png"
                sCaption = "Saved Markers"
            ' Any name that matches none of the labels lands here, for example "Marker", which is
            ' not a label. The heading already written still shows that unmatched name above the
            ' prompt.
            Case Else
                ' A single prompt row replaces all topic text.
                InsertHelpRow("Please select a help item from the list.", sBodyText)
                ' The default picture sits directly under sImagePath, not in the LYT subfolder.
                sImageName = sImagePath & "CameoWelcome.png"
                ' Assigned explicitly, so the default branch does not depend on the reset at the
                ' top of the method.
                sCaption = ""
        End Select
        ' The one placement shared by all branches; it shows whatever picture and caption each
        ' branch assigned last. For example, Create Markers relies on this call alone for its
        ' single picture, while Print Marker places two pictures itself and gets its third from
        ' here.
        PlaceHelpImageBelow(sImageName, sCaption)

    End Sub
End Module
