' Attaches rich HTML tooltips (DevExpress SuperToolTips) to the toolbar buttons and menu items of
' frmPatterns. LoadSuperToolTips hides two buttons, then passes each remaining item to
' CreateSuperTooltip. CreateSuperTooltip builds a lookup key from the item's caption and shortcut
' display string, asks GetTooltipItem for the matching help text, and puts a formatted title, that
' body and a spacer into a new SuperToolTip assigned to the item. The modules share no state, and
' each call builds its own objects. Because the lookup is an exact string match on the caption and
' shortcut as they are when the call runs, renaming an item or changing its shortcut leaves its
' tooltip with only blank lines under the title.
Imports DevExpress.Utils
Imports DevExpress.XtraBars

''' <summary>
''' A standard module, so these routines are shared members callable from anywhere in the project
''' without an instance; none of them keeps data between calls.
''' </summary>
Module modMenuSuperTips

    ''' <summary>
    ''' Builds and assigns a three-item SuperToolTip for one bar item: a bold colored title made
    ''' from the caption and shortcut, a body item whose text comes from GetTooltipItem, and a
    ''' trailing line break. Any existing SuperTip on the item is replaced. The caption and shortcut
    ''' are read at call time, so an item whose caption changes later keeps the title text it had
    ''' when this ran.
    ''' </summary>
    Friend Sub CreateSuperTooltip(ByVal barItem As BarItem)
        ' This routine will create rich text superToolTips for menu items and toolbar buttons

        ' Initialize
        Dim sTitleColor As String = "#4CA2C7" ' (RGB 76,162,199)
        ' Applied through a color tag to the separator line that follows the title, so the row of
        ' equals signs is drawn in this brownish color instead of the title blue.
        Dim sBodyColor As String = "#7E6156" ' (RGB 126,97,86)
        ' This value ends up as the point size of the body item's Verdana font, not the title's;
        ' the title size comes from the HTML size tag built from sTitleBodySize below.
        Dim iTitleFontSize As Integer = 9
        ' Kept as a string because it is only ever concatenated into the size tag, giving
        ' "<size=10>" around the title text.
        Dim sTitleBodySize As String = "10"
        ' Reused for two purposes: first it holds the plain lookup key passed to GetTooltipItem,
        ' then it is rebuilt in place as the HTML title markup.
        Dim sTooltipBody As String
        ' A new SuperToolTip and ToolTipItem are created on every call, so no two bar items share
        ' tooltip objects and changing one item's tooltip later cannot affect another.
        Dim superTooltip As New SuperToolTip
        Dim itemTooltip As New ToolTipItem
        Dim sSeparator As String
        ' The centered row of equals signs is placed under the title, after a line break, as a
        ' visual divider. It lives in the title markup, not in a separate item.
        Dim sSeparatorLine As String = "<br><p align=center>=======================</p>"

        ' Set up the superTooltip
        superTooltip.MaxWidth = 300
        ' HTML must be allowed on the SuperToolTip, otherwise the font, size, color, bold and br
        ' tags in both the title and the body text would be shown literally instead of being
        ' rendered.
        superTooltip.AllowHtmlText = DevExpress.Utils.DefaultBoolean.True
        ' Only the body item gets this explicit font; the title relies on its inline font tag
        ' instead.
        itemTooltip.Font = New System.Drawing.Font("Verdana", iTitleFontSize, FontStyle.Regular)

        ' Build the superTooltip
        sTooltipBody = barItem.Caption & " (" & barItem.ShortcutKeyDisplayString & ")"
        ' The key is Caption plus the shortcut in parentheses. For example, Caption "Line" with
        ' shortcut display "LI" gives "Line (LI)", which matches a Case in GetTooltipItem. An item
        ' with no shortcut produces a key ending in " ()", such as "Help ()", which is why several
        ' Case labels carry empty parentheses. Passing the Text property ByRef makes Visual Basic
        ' copy the routine's output back into the property when it returns.
        Call GetTooltipItem(sTooltipBody, itemTooltip.Text)
        ' Wraps the same key text in font, size, color and bold tags, so the visible title is
        ' exactly the lookup key. For "Line (LI)" the result is bold 10-size blue Verdana text
        ' reading "Line (LI)".
        sTooltipBody = "<font=Verdana><size=" & sTitleBodySize &
                        ">" & "<color=" & sTitleColor &
                        "><b>" & sTooltipBody & "</b></color></size></font>"
        ' Appends a line break and the body-color tag, then the divider line, so the divider sits
        ' on its own line beneath the title inside the title item.
        sTooltipBody = sTooltipBody & "<br>" & "<color=" & sBodyColor &
                        ">" & sSeparatorLine
        ' A bare line break used as a third item to leave empty space at the bottom of the
        ' tooltip.
        sSeparator = "<br>"

        ' Add the SuperToolTip
        superTooltip.Items.AddTitle(sTooltipBody)
        superTooltip.Items.Add(itemTooltip)
        superTooltip.Items.Add(sSeparator)

        ' Add the superToolTip to the menu item
        barItem.SuperTip = superTooltip

    End Sub

    ''' <summary>
    ''' Produces HTML help text for a lookup key and returns it through the ByRef parameter rather
    ''' than as a function result. The text always starts and ends with a br tag. When no Case
    ''' matches, nothing is added between them, so the output is just two line breaks and the
    ''' tooltip shows only its title and divider. The match is on the full key text, so caption
    ''' spelling, spacing and the shortcut must all agree with a Case label.
    ''' </summary>
    Friend Sub GetTooltipItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' This routine will generate tooltip help for menu items and toolbar buttons

        ' Start with a blank line
        sBodyText = "<br>"

        ' Tooltip item
        Select Case sHelpItem

            ' Each Case label is the exact key CreateSuperTooltip builds from a caption and
            ' shortcut, such as "Align (AL)". The text appended after the leading br is the body
            ' shown beneath the divider.
            Case "Align (AL)"
                sBodyText = sBodyText & "Align (AL) rotates a piece to meet another piece." & vbNewLine

            Case "Align Horizontal (AH)"
                sBodyText = sBodyText & "Align Horizontal (AH) rotates objects to the horizontal axis." & vbNewLine

            Case "Align Vertical (AV)"
                sBodyText = sBodyText & "Align Vertical (AV) rotates objects to the vertical axis." & vbNewLine

            Case "Arc (AR)"
                sBodyText = sBodyText & "Arc (AR) creates a three point arc with the two end points " _
                            & "and a point along the arc specified." & vbNewLine

            Case "Calculator (CA)"
                sBodyText = sBodyText & "Calculator (CA) provides basic calculator functions for " _
                            & "adding, subtracting, multiplying, and dividing as well as calculating " _
                            & "the circumference and radius of circles." & vbNewLine

            Case "Calculate and Scale (CT)"
                sBodyText = sBodyText & "Calculate and Scale (CT) can be used to scale patterns digitized " _
                            & "from photographs to their correct size." & vbNewLine

            ' Two captions map to the same text, so the item gets this body whether it is labeled
            ' "Change Object Settings" or "Change Settings", as long as the shortcut is CH.
            Case "Change Object Settings (CH)", "Change Settings (CH)"
                sBodyText = sBodyText & "Change Object Settings (CH) changes the color, style, or " _
                            & "width of existing <b>selected</b> objects." & vbNewLine

            Case "Circle (CI)"
                ' This entry, like a few others further down, appends no newline after its
                ' sentence; the closing br added at the end of the routine still separates it from
                ' the spacer item.
                sBodyText = sBodyText & "Circle (CI) draws circles based on a center point and radius."

            Case "Construction Points (CP)"
                sBodyText = sBodyText & "Construction Points (CP) toggles the display of " _
                            & "construction points on and off.  Construction points appear as a tiny " _
                            & """x"" on each object and do not print." & vbNewLine & vbNewLine

            ' Longer entries are built in several steps. Each extra paragraph is preceded by a br
            ' tag and starts with a red bold NOTE label, so notes render as separate lines below
            ' the main description.
            Case "Continuous Curve (CC)"
                sBodyText = sBodyText & "Continuous Curve (CC) draws multiple curve segments " _
                            & "which each click or snap of the mouse button." & vbNewLine & "<br>"
                ' The color tag closes right after the word NOTE, so only the label is red and the
                ' warning sentence uses the body item's default color.
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "DO NOT use Continuous Curve (CC) to draw curves for patterns." & vbNewLine _
                            & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> Use the Arc (AR) tool for patterns." _
                            & vbNewLine

            Case "Continuous Line (CL)"
                sBodyText = sBodyText & "Continuous Line (CL) draws multiple line segments " _
                            & "which each click or snap of the mouse button." & vbNewLine

            ' The empty parentheses in the key come from an item with no shortcut display string;
            ' the body text therefore names the command without a shortcut.
            Case "Copy Length ()"
                sBodyText = sBodyText & "Copy Length copies the length displayed in the Length text box " _
                            & "to the Windows Clipboard.  Use Ctrl-V to paste the length into other text boxes." _
                            & vbNewLine

            Case "Copy Objects (CO)"
                sBodyText = sBodyText & "Copy Objects (CO) makes an exact duplicate of the selected objects." _
                            & vbNewLine

            Case "Copy Radial (RC)"
                sBodyText = sBodyText & "Copy Radial (RC) creates one or more copies of selected objects " _
                            & "radiating around a center point." & vbNewLine

            Case "Curve (CV)"
                sBodyText = sBodyText & "Curve (CV) draws a curve object." & vbNewLine _
                            & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "DO NOT use Curve (CV) to draw curves for patterns." & vbNewLine _
                            & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Use the Arc (AR) tool for patterns." & vbNewLine

            Case "Dart Transfer (DT)"
                sBodyText = sBodyText & "Dart Transfer (DT) is used to rotate darts to create new styles." _
                            & vbNewLine

            Case "Decimal Chart (DC)"
                sBodyText = sBodyText & "Decimal Chart (DC) display the fractions to decimals conversion chart." _
                            & vbNewLine

            ' The key uses ER as the shortcut even though the caption is Delete; the match depends
            ' only on the combined text, not on any relation between caption and shortcut.
            Case "Delete (ER)"
                sBodyText = sBodyText & "Delete (ER) erases selected objects from the drawing." & vbNewLine

            Case "Delete Invalid Objects (DI)"
                sBodyText = sBodyText & "Delete Invalid Objects (DI) removes objects that are smaller than " _
                            & "0.15 inches (0.3 cm))" & vbNewLine

            Case "Exit Pattern Design (FX)"
                sBodyText = sBodyText & "Exit Pattern Design (FX) closes the Pattern Design module."

            ' A key with empty parentheses again; this text has no trailing newline, so the
            ' closing br alone ends it.
            Case "Exit to System Manager ()"
                sBodyText = sBodyText & "Exit to System Manager closes the Pattern Design module" _
                            & " and opens the Cameo System Manager."

            Case "Flip Horizontal (FH)"
                sBodyText = sBodyText & "Flip Horizontal (FH) changes the orientation of objects right side up " _
                            & "or upside down around a horizontal axis." & vbNewLine

            Case "Flip Vertical (FV)"
                sBodyText = sBodyText & "Flip Vertical (FV) changes the orientation of objects from left to right " _
                            & "or right to left around a vertical axis." & vbNewLine

            Case "Fold Out (FD)"
                sBodyText = sBodyText & "Fold Out (FD) provides a tool for creating hem allowances when the " _
                            & "seams taper to the hemline." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color>  Use Fold Out <b>before</b> adding seam allowances." _
                            & vbNewLine

            ' The key shortcut here is GR; the body text spells a different shortcut, but only the
            ' key is used for matching.
            Case "Grid Settings (GR)"
                sBodyText = sBodyText & "Grid Settings (GS) sets the the size and color of the grid." & vbNewLine

            Case "Grid View (GV)"
                sBodyText = sBodyText & "Grid View (GV) turns the display of the grid on and off." & vbNewLine

            Case "Grid Delete (GD)"
                sBodyText = sBodyText & "Grid Delete (GD) deletes the grid." & vbNewLine

            ' For keyboard shortcuts, the key contains the shortcut display string exactly as the
            ' bar item reports it, here "Ctrl+G", and the body may spell it differently without
            ' affecting the match.
            Case "Group Objects (Ctrl+G)"
                sBodyText = sBodyText & "Group Objects (CTRL G) ""blocks"" groups of objects " _
                            & "so they act as one object." & vbNewLine

            Case "Help ()"
                sBodyText = sBodyText & "Help opens the program help screen." & vbNewLine

            Case "Intersect (IN)"
                sBodyText = sBodyText & "Intersect (IN) lengthens or shortens objects to meet other objects." _
                            & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Intersect (IN) only works with <b>LINES</b> and <b>ARCS</b>." & vbNewLine

            Case "Line (LI)"
                sBodyText = sBodyText & "Line (LI) draws a two point line." & vbNewLine

            Case "Locate Mid Point (LM)"
                sBodyText = sBodyText & "Locate Mid Point (LM) places a point at the mid point " _
                            & "of a selected line or arc." & vbNewLine

            Case "Locate Points (LP)"
                sBodyText = sBodyText & "Locate Points (LP) allows precise placement of a point " _
                            & "on a line or arc." & vbNewLine

            Case "Match Object (MO)"
                sBodyText = sBodyText & "Match Object (MO) changes the current default object properties " _
                            & "for type, color, width, and style to match the settings of the <b>selected</b> object." _
                            & vbNewLine

                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Use Quick Change (QC) to change the selected objects " _
                            & "to match the new object settings." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Choose Reset Object Defaults (RF) to reset properties " _
                            & "for type, color, style, and width back to their default setttings." & vbNewLine

            Case "Measure Angle (MA)"
                sBodyText = sBodyText & "Measure Angle (MA) determines the angle between two lines " _
                            & "and reports the result." & vbNewLine

            Case "Measure Distance (MS)"
                sBodyText = sBodyText & "Measure Distance (MS) measures the distance of selected segments." _
                            & vbNewLine

            Case "Measure X/Y (MX)"
                sBodyText = sBodyText & "Measure X/Y (MX) measures the distance between two points and reports " _
                            & "that distance as the X (horizontal) distance and Y (vertical) distance." _
                            & vbNewLine

            Case "Merge (FM)"
                sBodyText = sBodyText & "Merge (FM) retains the objects in the current drawing " _
                            & "and adds the selected file to the existing objects." & vbNewLine

            Case "Mirror (MI)"
                sBodyText = sBodyText & "Mirror (MI) creates a mirror image copy of selected objects. " _
                            & "The original selection is retained." & vbNewLine

            Case "Mitre (MT)"
                sBodyText = sBodyText & "Mitre (MT) is used to soften a sharp corner with a straight-line bevel. " _
                            & vbNewLine

            Case "Move Dart Point (MD)"
                sBodyText = sBodyText & "Move Dart Point (MD) relocates the dart end point away from the apex " _
                            & "of the bust point." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color>  Dart ends must be closed " _
                            & "before using Move Dart Point." & vbNewLine

            Case "Move Point (MP)"
                sBodyText = sBodyText & "Move Point (MP) moves one point on an object or points shared by " _
                            & "two or more objects to a new location changing the size or shape of the " _
                            & "objects that are defined by that point." & vbNewLine

            Case "Name and Group (NG)"
                sBodyText = sBodyText & "Name and Group (NG)  provides the ability to group a " _
                            & "pattern, name it, and associate it with a size range and size." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Size ranges must be created in the Grading module to " _
                            & "appear in the size ranges list." & vbNewLine

            Case "New (Ctrl+N)"
                sBodyText = sBodyText & "New (CTRL+N) clears the drawing screen.  " _
                            & "This command CANNOT be undone." & vbNewLine

            Case "Notches (NT)"
                sBodyText = sBodyText & "Notches (NT) provides a quick method for adding notches " _
                            & "to <b>LINES</b> and <b>ARCS</b> on patterns." & vbNewLine

            Case "Object Information (OI)"
                sBodyText = sBodyText & "Object Information (OI) provides a detailed description " _
                            & "of each selected object including type, location in the drawing, and length." _
                            & vbNewLine

            Case "Object Manager (OM)"
                sBodyText = sBodyText & "Object Manager (OM) displays the list of object types " _
                            & "to select, print, and erase objects by type." & vbNewLine

            Case "Object Selection Filter (BF)"
                sBodyText = sBodyText & "Object Selection Filter (BF) selects all objects of a " _
                            & "specified kind including arcs, circles, lines, points, symbols, and text." _
                            & vbNewLine

            Case "Object Settings (OP)"
                sBodyText = sBodyText & "Object Settings (OP) sets the color, style and width of all " _
                            & "<b>new</b> objects placed in the drawing." & vbNewLine

            Case "Offset (OF)"
                sBodyText = sBodyText & "Offset (OF) creates a parallel matching line or arc at a fixed " _
                            & "distance from a selected object." & vbNewLine

                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Offset (OF) only works with <b>LINES</b> and <b>ARCS</b>." & vbNewLine

            ' The key is the Ctrl+O shortcut form, while the body names the command by a
            ' two-letter code; only the key decides which text is chosen.
            Case "Open (Ctrl+O)"
                sBodyText = sBodyText & "Open Files (FO) clears the current drawing " _
                            & "window and opens the selected file." & vbNewLine

            Case "Open File Manager ()"
                sBodyText = sBodyText & "Open File Manager opens Windows File Manager to the program folder."

            ' Two captions share this body, so the Pattern Viewer item matches with or without a
            ' two-letter shortcut in its key.
            Case "Pattern Viewer (PV)", "Pattern Viewer"
                sBodyText = sBodyText & "The Pattern Viewer opens pattern files associated With " _
                            & "style sheets including client files and graded nests created." & vbNewLine

                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Pattern files that are opened through Pattern Viewer will be renamed." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "You cannot make changes to a pattern file that " _
                            & "has been associated with a pattern sheet." & vbNewLine

            Case "Pan Once (PA)"
                sBodyText = sBodyText & "Pan Once (PA) shifts the view once without changing the drawing magnification." _
                            & vbNewLine

            ' The key's parentheses hold ALT rather than a two-letter code, since the key copies
            ' whatever the item's shortcut display string contains.
            Case "Pan (ALT)"
                sBodyText = sBodyText & "Pan (ALT) shifts the view without changing the drawing magnification." _
                            & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> Press ESCAPE to end Pan." & vbNewLine

            Case "Place Symbol (PS)"
                sBodyText = sBodyText & "Place Symbol (PS) is used to add pattern marking symbols " _
                            & "such as buttonholes, fold lines and grainlines." & vbNewLine

            Case "Point (PO)"
                sBodyText = sBodyText & "Standard Points (PO) are actual objects placed " _
                            & "on the screen to mark exact locations." & vbNewLine

            Case "Print/Plot (Ctrl+P)"
                sBodyText = sBodyText & "Print/Plot (Ctrl+P) opens the print screen." & vbNewLine

            ' Both the ON and OFF captions map to one body, so the same text is found whichever
            ' caption the toggle button shows when the tooltip is built. The title, however, keeps
            ' the caption that was current at that moment.
            Case "Print Registration Marks - ON ()", "Print Registration Marks - OFF ()"
                sBodyText = sBodyText & "Print Registration Marks toggles the display of the print screen " _
                            & "registration marks and row and column numbers on printed patterns."

            Case "Quick Change (QC)"
                sBodyText = sBodyText & "Quick Change (QC) changes the color, width, style and type object " _
                            & "properties of the selected objects to the current object settings." & vbNewLine

            Case "Rectangle (RE)"
                sBodyText = sBodyText & "Rectangle (RE) draws a four point rectangle." & vbNewLine

            Case "Reprint (RP)"
                sBodyText = sBodyText & "Reprint (RP) opens the reprint patterns screen." & vbNewLine

            Case "Reset Docker Location ()"
                sBodyText = sBodyText & "Reset Docker Location resets the docker pop up screen " _
                            & "to its original default location." & vbNewLine

            Case "Reset Object Defaults (RF)"
                sBodyText = sBodyText & "Reset Object Defaults resets the program defaults for " _
                            & "color, width, style, and type if Match Object (MO) has " _
                            & "changed the defaults." & vbNewLine

            Case "Rotate (RO)"
                sBodyText = sBodyText & "Rotate (RO) provides a free hand method for rotating." & vbNewLine

            Case "Rotate by Angle (RA)"
                sBodyText = sBodyText & "Rotate by Angle (RA) rotates selected objects around a pivot point. " _
                            & "The angle of rotation is defined by entering the degrees to rotate." & vbNewLine

            Case "Rotate by Units (RU)"
                sBodyText = sBodyText & "Rotate by Units (RU) rotates selected objects around a pivot point. " _
                            & "The angle of rotation is defined by entering the distance to rotate." & vbNewLine

            Case "Rounding (RN)"
                sBodyText = sBodyText & "Rounding (RN) joins and trims two <b>LINES</b> " _
                            & "with an arc of a specified radius that is connected to both lines." & vbNewLine

            Case "Save As (FA)"
                sBodyText = sBodyText & "Save As (FA) saves the current drawing under a new file name " _
                            & "and renames the current drawing to that name." & vbNewLine

            Case "Save (Ctrl+S)"
                sBodyText = sBodyText & "Save (CTRL S) saves the current drawing to the current name " _
                            & "<b>overwriting</b> the existing file." & vbNewLine

            ' Describes an export for cutters, separate from the plain DXF export in the Save to
            ' DXF () case below.
            Case "Save to Cut File (FT)"
                sBodyText = sBodyText & "Save patterns to an AutoCAD formatted DXF file " _
                            & "that can be read by many automatic cutters." & vbNewLine

            Case "Save to DXF ()"
                sBodyText = sBodyText & "Save to DXF exports the current drawing file to a standard AutoCAD DXF file."

            Case "Save to PNG ()"
                sBodyText = sBodyText & "Save to PNG exports the current drawing file to a PNG image file."

            Case "Save Symbol (SY)"
                sBodyText = sBodyText & "Save Symbol (YS) is used to create and save user-drawn pattern making symbols." _
                            & vbNewLine

            Case "Scale (SZ)"
                sBodyText = sBodyText & "Scale (SZ) changes the height or width (or both) of selected objects " _
                            & "by the percentages entered." & vbNewLine

            ' Break and Scissors are alternative captions for the same BR command, and both get
            ' identical help text with its LINES and ARCS note.
            Case "Break (BR)", "Scissors (BR)"
                sBodyText = sBodyText & "Scissors (BR) breaks one object into two objects." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Scissors (BR) only works with <b>LINES</b> and <b>ARCS</b>." & vbNewLine

            Case "Seam Allowances (SL)"
                sBodyText = sBodyText & "Seam Allowances (SL) can be used to add " _
                            & "seam allowances to sew lines that form a continuous boundary." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> " _
                            & "Seam Allowances (SL) only works with <b>LINES</b> and <b>ARCS</b>." & vbNewLine

            Case "Segment (SG)"
                sBodyText = sBodyText & "Segment (SG) can be used to break a line or arc into two or " _
                            & "more lines or arcs." & vbNewLine

            Case "Select Adjoining (SJ)"
                sBodyText = sBodyText & "Select Adjoining (SJ) selects all objects that form a " _
                            & "continuous boundary with the first object selected." & vbNewLine

            Case "Select All (SA)"
                sBodyText = sBodyText & "Select All (SA) selects all visible objects in the drawing." & vbNewLine

            Case "Select Crossing (SC)"
                sBodyText = sBodyText & "Select Crossing (SC) selects all visible objects inside " _
                            & "or touching a user-drawn rectangle." & vbNewLine

            ' Entries are not in alphabetical order of key; Select Case checks each label in turn,
            ' so order affects only which duplicate label would win, and no two labels here are
            ' identical.
            Case "Color Select (CS)"
                sBodyText = sBodyText & "Color Select (CS) selects all objects that are " _
                            & "the same color as the first selected object." & vbNewLine

            Case "Reverse Selection (RS)"
                sBodyText = sBodyText & "Reverse Selection (RS) reverses the selection set." & vbNewLine

            Case "Select Multiple Objects ()"
                sBodyText = sBodyText & "Select Multiple Objects is used in touch screen mode " _
                            & "to allow the selection of more than one object." & vbNewLine

            Case "Select Symbols (SB)"
                sBodyText = sBodyText & "Select Symbols (SB) selects all symbols that " _
                            & "are the same as the currently selected symbol." & vbNewLine

            Case "Selection Filter (SF)"
                sBodyText = sBodyText & "Selection Filter (SF) sets properties to use " _
                            & "when selecting objects such as kind, type, style, and width." & vbNewLine

            Case "Show Home Screen ()"
                sBodyText = sBodyText & "Show Home Screen closes the drawing window " _
                            & "and opens the Pattern Design Home screen."

            Case "Size Manager (SR)"
                sBodyText = sBodyText & "The Size Manager (SR) displays the detected sizes " _
                            & "in the nest and provides a list of those sizes." & vbNewLine

            Case "Slash/Pivot (SV)"
                sBodyText = sBodyText & "Slash/Pivot (SV) is used to create styles where " _
                            & "a section of a pattern is rotated around a pivot point" & vbNewLine

            Case "Slash/Spread (SS)"
                sBodyText = sBodyText & "Slash/Spread (SS) is used to create styles where " _
                            & "sections of the pattern are spread apart." & vbNewLine

            Case "Snap Midpoint (SM)"
                sBodyText = sBodyText & "Snap Midpoint (SM) finds the midpoint of a line or arc." & vbNewLine

            Case "Snap Object (SO)"
                sBodyText = sBodyText & "Snap Object (SO) is used in drawing or editing operations " _
                            & "to locate a point on an object when the specific location on the object " _
                            & "is not critical." & vbNewLine

            Case "Snap 2 Points (S2)"
                sBodyText = sBodyText & "Snap 2 Points (S2) places a standard point midway between two points." & vbNewLine

            Case "Specification (SK)"
                sBodyText = sBodyText & "Specification (SK) is used to measure and add dimensions to objects." _
                            & vbNewLine

            Case "Square Line (SQ)"
                sBodyText = sBodyText & "Square Line (SQ) draws a line perpendicular to an existing line or arc " _
                            & "at the end point selected." & vbNewLine

            Case "Stretch (ST)"
                sBodyText = sBodyText & "Use Stretch (ST) to lengthen or shorten selected objects." & vbNewLine

            Case "Tape Measure (TM)"
                sBodyText = sBodyText & "Tape Measure (TM) add, subtracts, multiplies, and divides " _
                            & "the lengths of selected objects." & vbNewLine

            Case "Touch Screen Mode (TS)"
                sBodyText = sBodyText & "Touch Screen Mode tells the program that you are using a device " _
                            & "with a touch screen.  Additional buttons will be available for devices " _
                            & "with touch screens." & vbNewLine

            Case "True Dart (TD)"
                sBodyText = sBodyText & "True Dart (TD) is used to close off the open end of a dart." & vbNewLine

            Case "True Pleat (TP)"
                sBodyText = sBodyText & "True Pleat (TP) is used to close off the open end of a pleat." & vbNewLine

            Case "Text (TE)"
                sBodyText = sBodyText & "Text (TE) is used to add labels or notes to a drawing." & vbNewLine

            ' Both states of the trace toggle share one body, like the registration-mark and units
            ' toggles, so the body is found whichever caption is showing when the tooltip is
            ' built.
            Case "Trace Mode - ON (TR)", "Trace Mode - OFF (TR)"
                sBodyText = sBodyText & "Trace Mode toggles tracing mode on and off, locks the image layer, " _
                            & "and changes object settings." & vbNewLine

            Case "Type Selection Filter (TF)"
                sBodyText = sBodyText & "Type Selection Filter (TF) selects all objects that are the same " _
                            & "as the selected object (sew line, cut line, ,etc.)" & vbNewLine

            Case "Unalign (UA)"
                sBodyText = sBodyText & "UnAlign (UA) replaces an aligned pattern back in its original orientation." _
                            & vbNewLine

            Case "Ungroup Objects (Ctrl+U)"
                sBodyText = sBodyText & "UnGroup Objects (CTRL U) is used to break apart patterns " _
                            & "that have been grouped so they can be edited." & vbNewLine

            Case "Ungroup Objects Override (UX)"
                sBodyText = sBodyText & "Ungroup Objects Override (UX) explodes symbols that were set " _
                            & "to NOT Explodable when saved." & vbNewLine

            Case "Undo (Ctrl+Z)"
                sBodyText = sBodyText & "Undo (Ctrl+Z) reverses the last drawing or editing operation " _
                            & "performed by a tool." & vbNewLine

            ' The units toggle shows either IN or CM in its caption. Either key gives the same
            ' body, while the title keeps whichever unit was displayed when LoadSuperToolTips ran.
            Case "Units: IN ()", "Units: CM ()"
                sBodyText = sBodyText & "Units toggles the display units between inches and centimeters." & vbNewLine

            Case "Zoom All (ZA)"
                sBodyText = sBodyText & "Zoom All (ZA) makes the entire drawing appear on the screen " _
                            & "at its largest magnification." & vbNewLine

            Case "Zoom Window (ZW)"
                sBodyText = sBodyText & "Zoom Window (ZW) allows you to drag a window around an area " _
                            & "to magnify its contents." & vbNewLine

            Case "Zoom In (ZI)"
                sBodyText = sBodyText & "Zoom In (ZI) enlarges the image size." & vbNewLine

            Case "Zoom Out (ZO)"
                sBodyText = sBodyText & "Zoom Out (ZO) reduces the image size." & vbNewLine

            Case "Zoom Previous (ZP)"
                sBodyText = sBodyText & "Zoom Previous (ZP) returns to the previous zoom." & vbNewLine

            ' This is the last Case; any key not listed above falls through with no body text
            ' added.
            Case "Zoom Selected (ZS)"
                sBodyText = sBodyText & "Zoom Selected (ZS) zooms selected objects to their largest magnification." _
                            & vbNewLine

        End Select

        ' End with a blank line
        sBodyText = sBodyText & "<br>"

    End Sub

    ''' <summary>
    ''' Hides two buttons and gives every listed item on frmPatterns its SuperToolTip. It reads
    ''' captions and shortcut strings as they are at call time, so it must run after those are set
    ''' and after the form's bar items exist. It can be run again to rebuild all tooltips from the
    ''' current captions, for example after a toggle caption changes.
    ''' </summary>
    Friend Sub LoadSuperToolTips()
        ' Set up superTooltips for menu items and toolbar buttons

        ' Toolbars
        frmPatterns.btnRefLines.Visibility = BarItemVisibility.Never
        ' These two hidden buttons are not passed to CreateSuperTooltip below, so they get no
        ' SuperToolTip.
        frmPatterns.btnFillSymbol.Visibility = BarItemVisibility.Never

        ' The With block refers to the form through its default instance, so the tooltips go onto
        ' that instance's bar items, not onto any other frmPatterns object created with New.
        With frmPatterns

            ' Tooltips
            ' ======== File Toolbar
            Call CreateSuperTooltip(.btnNew)
            ' The toolbar groupings in the comments below are only for reading; each call is
            ' independent, and the order of calls does not change any result.
            Call CreateSuperTooltip(.btnOpen)
            Call CreateSuperTooltip(.btnMerge)
            Call CreateSuperTooltip(.btnViewer)
            Call CreateSuperTooltip(.btnSave)
            Call CreateSuperTooltip(.btnSaveAs)
            Call CreateSuperTooltip(.btnCut)
            Call CreateSuperTooltip(.btnDXF)
            Call CreateSuperTooltip(.btnPNG)
            Call CreateSuperTooltip(.btnPrint)
            Call CreateSuperTooltip(.btnReprint)
            ' This toggle's caption includes ON or OFF; GetTooltipItem accepts both, so the body
            ' is found in either state.
            Call CreateSuperTooltip(.btnPrintMarks)
            Call CreateSuperTooltip(.btnOpenFolder)
            Call CreateSuperTooltip(.btnHome)
            Call CreateSuperTooltip(.btnSysMgr)
            Call CreateSuperTooltip(.btnExit)

            ' ======== Select Toolbar
            Call CreateSuperTooltip(.btnSelectAdjoining)
            Call CreateSuperTooltip(.btnSelectAll)
            Call CreateSuperTooltip(.btnSelectCrossing)
            Call CreateSuperTooltip(.btnColorSelect)
            Call CreateSuperTooltip(.btnReverseSelect)
            Call CreateSuperTooltip(.btnSelectSymbols)
            Call CreateSuperTooltip(.btnSelectionFilter)
            Call CreateSuperTooltip(.btnSelectMulti)
            ' These short names are matched only through their captions, which must read "Object
            ' Selection Filter" and "Type Selection Filter" with BF and TF shortcuts to find their
            ' text.
            Call CreateSuperTooltip(.btnBFTool)
            Call CreateSuperTooltip(.btnTFTool)

            ' ======== Draw Toolbar
            Call CreateSuperTooltip(.btnLine)
            Call CreateSuperTooltip(.btnArc)
            Call CreateSuperTooltip(.btnCircle)
            Call CreateSuperTooltip(.btnContLine)
            Call CreateSuperTooltip(.btnContinuousCurve)
            Call CreateSuperTooltip(.btnCurve)
            Call CreateSuperTooltip(.btnRectangle)
            Call CreateSuperTooltip(.btnText)
            Call CreateSuperTooltip(.btnSpec)
            Call CreateSuperTooltip(.btnPoint)

            ' ======== Edit Toolbar
            Call CreateSuperTooltip(.btnCopy)
            Call CreateSuperTooltip(.btnCopyRadial)
            Call CreateSuperTooltip(.btnFlipH)
            Call CreateSuperTooltip(.btnFlipV)
            Call CreateSuperTooltip(.btnLocatePt)
            Call CreateSuperTooltip(.btnLocateMid)
            Call CreateSuperTooltip(.btnMirror)
            Call CreateSuperTooltip(.btnMovePoint)
            Call CreateSuperTooltip(.btnRotate)
            Call CreateSuperTooltip(.btnRotateAngle)
            Call CreateSuperTooltip(.btnRotateUnits)
            Call CreateSuperTooltip(.btnScale)
            Call CreateSuperTooltip(.btnScissors)
            Call CreateSuperTooltip(.btnSegment)
            Call CreateSuperTooltip(.btnSquareLine)
            Call CreateSuperTooltip(.btnStretch)

            ' ======== Styles Toolbar
            Call CreateSuperTooltip(.btnDartTransfer)
            Call CreateSuperTooltip(.btnSlashSpread)
            Call CreateSuperTooltip(.btnSlashPivot)
            Call CreateSuperTooltip(.btnTrueDart)
            Call CreateSuperTooltip(.btnTruePleat)
            Call CreateSuperTooltip(.btnMoveDart)
            Call CreateSuperTooltip(.btnFoldOut)

            ' The alignment buttons are called under the Styles heading; where they sit in this
            ' list has no effect on their tooltips.
            Call CreateSuperTooltip(.btnAlign)
            Call CreateSuperTooltip(.btnAH)
            Call CreateSuperTooltip(.btnAV)
            Call CreateSuperTooltip(.btnUnalign)

            ' ======== Measure Toolbar
            Call CreateSuperTooltip(.btnMeasure)
            Call CreateSuperTooltip(.btnMeasureAngle)
            Call CreateSuperTooltip(.btnMeasureXY)
            Call CreateSuperTooltip(.btnTapeMeasure)
            ' btnMT and btnRN must carry Mitre/MT and Rounding/RN captions for their bodies to be
            ' found; otherwise they get a title with only blank lines beneath it.
            Call CreateSuperTooltip(.btnMT)
            Call CreateSuperTooltip(.btnRN)

            ' ======== Line/Curve Toolbar
            Call CreateSuperTooltip(.btnIntersect)
            Call CreateSuperTooltip(.btnOffset)
            Call CreateSuperTooltip(.btnSeams)

            ' ======== Symbols Toolbar
            Call CreateSuperTooltip(.btnPlaceSymbol)
            Call CreateSuperTooltip(.btnNotches)
            Call CreateSuperTooltip(.btnSaveSymbol)

            ' ======== Zoom Toolbar
            Call CreateSuperTooltip(.btnZoomAll)
            Call CreateSuperTooltip(.btnZoomWindow)
            Call CreateSuperTooltip(.btnZoomIn)
            Call CreateSuperTooltip(.btnZoomOut)
            Call CreateSuperTooltip(.btnZoomPrevious)
            Call CreateSuperTooltip(.btnZoomSelected)
            Call CreateSuperTooltip(.btnPan)

            ' ======== Object Toolbar
            Call CreateSuperTooltip(.btnObjectManager)
            Call CreateSuperTooltip(.btnObjectSettings)
            Call CreateSuperTooltip(.btnChange)
            Call CreateSuperTooltip(.btnCHQuick)
            Call CreateSuperTooltip(.btnMatch)
            Call CreateSuperTooltip(.btnObjectInfo)
            Call CreateSuperTooltip(.btnResetObjects)
            ' The key formed here must be "Delete Invalid Objects (DI)", while btnErase further
            ' down needs "Delete (ER)"; the two keys differ only in caption and shortcut.
            Call CreateSuperTooltip(.btnEraseInvalid)
            Call CreateSuperTooltip(.btnGroup)
            Call CreateSuperTooltip(.btnUngroup)
            Call CreateSuperTooltip(.btnNameGroup)
            Call CreateSuperTooltip(.btnUngroupOverride)
            Call CreateSuperTooltip(.btnConstPt)

            ' ========= Calculator
            Call CreateSuperTooltip(.btnCalculator)
            Call CreateSuperTooltip(.btnCalcScale)
            Call CreateSuperTooltip(.btnDecimalChart)

            ' ======== Size Settings Toolbar
            Call CreateSuperTooltip(.btnSizes)
            Call CreateSuperTooltip(.btnSetGrid)
            Call CreateSuperTooltip(.btnViewGrid)
            Call CreateSuperTooltip(.btnDeleteGrid)
            ' The units caption toggles between IN and CM, so this tooltip's title shows whichever
            ' unit was active when this call ran.
            Call CreateSuperTooltip(.btnUnits)
            Call CreateSuperTooltip(.btnUndo)
            Call CreateSuperTooltip(.btnErase)
            Call CreateSuperTooltip(.btnResetDocker)
            Call CreateSuperTooltip(.btnTS)
            ' A check item is accepted because the parameter type is BarItem; its caption must be
            ' one of the two Trace Mode keys for the body text to be found.
            Call CreateSuperTooltip(.chkTR)
            Call CreateSuperTooltip(.btnCopyLength)
            ' Last item in the list; any bar item on the form not named in this block keeps
            ' whatever tooltip it already had.
            Call CreateSuperTooltip(.btnHelp)

        End With

    End Sub
End Module
