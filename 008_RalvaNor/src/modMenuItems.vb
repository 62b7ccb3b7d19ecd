' Links the editor form's DevExpress toolbar to module-level state and builds HTML help tooltips
' for its bar items. LoadEditorControlArrays copies control references from frmEditor into the
' Friend fields here and points gActiveCAD at the form's CAD1, so it has to run before anything
' reads those fields. GarmentToolbars takes a toolbar button name and switches forms through the
' shared gsFormFlag and gsPrevFormLoadedFlag pair and ShowForm, with save blocked outside retail
' mode. LoadSuperToolTips passes each listed bar item to CreateSuperTooltip. CreateSuperTooltip
' builds a key from the item's caption and shortcut text, gets the HTML body for that key from
' GetTooltipItem through a ByRef argument, and attaches the finished SuperToolTip to the item.
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
''' <summary>
''' A Module has one shared set of members, so each Friend field below exists once for the whole
''' assembly and every reader sees the last value any code assigned.
''' </summary>
Module modMenuItems

    ''' <summary>
    ''' These editor items, the repository item and the label below are references to controls on
    ''' frmEditor. They stay Nothing until LoadEditorControlArrays assigns them, so code that reads
    ''' them must run after that call.
    ''' </summary>
    Friend sbcboWidth As BarEditItem
    Friend sbcboStyle As BarEditItem
    Friend sbColorEdit As BarEditItem
    Friend txtCopyLength As BarEditItem

    ''' <summary>
    ''' The style combo box's repository item, taken from frmEditor.ricboStyle. DevExpress bar
    ''' editors keep editor settings, such as a combo box's Items list, on the repository item and
    ''' not on the BarEditItem.
    ''' </summary>
    Friend ricboStyle As RepositoryItemComboBox

    ''' <summary>
    ''' Windows Forms Label taken from frmEditor.lblCmd. It shares the same lifetime rule as the bar
    ''' items above.
    ''' </summary>
    Friend lblCmd As System.Windows.Forms.Label


    ''' <summary>
    ''' Copies references from frmEditor into the module's fields and makes the form's CAD1 the
    ''' value of gActiveCAD. No control is created here; each field ends up naming the same object
    ''' the form holds, so a change made through a field shows on the form. Calling it again
    ''' re-reads the same form members and overwrites the fields with them.
    ''' </summary>
    Friend Sub LoadEditorControlArrays()

        ' gActiveCAD is overwritten unconditionally, so whatever it held before now gives way to
        ' the editor's CAD1.
        gActiveCAD = frmEditor.CAD1
        lblCmd = frmEditor.lblCmd

        ' Each line copies a reference, not a control, so after these lines the module field and
        ' the frmEditor member are two names for one object.
        sbcboWidth = frmEditor.sbcboWidth
        sbcboStyle = frmEditor.sbcboStyle
        sbColorEdit = frmEditor.sbColorEdit
        txtCopyLength = frmEditor.txtCopyLength

        ricboStyle = frmEditor.ricboStyle

    End Sub

    ''' <summary>
    ''' Handles a toolbar button by its name. tbHome and tbSave record the current form flag, call
    ''' UnloadPrevFormLoaded, set gsFormFlag to the new form and call ShowForm. tbPrint calls
    ''' HideForm in place of UnloadPrevFormLoaded and sets the print, save and open style flags
    ''' before showing frmPrint. tbHelp shows frmHelp. Any other name does nothing. Exceptions in
    ''' the first three branches go to GeneralError; the tbHelp branch has no Try, so its exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub GarmentToolbars(ByVal sButton As String)

        ' Holds the text of the evaluation-mode notice; only the tbSave branch fills and uses it.
        Dim sMess As String

        ' Names that match no Case fall through with no action and no error.
        Select Case sButton
            Case "tbHome"

                Try
                    ' The current flag is copied before gsFormFlag is overwritten two lines down;
                    ' without this step the name of the form being left would be lost. It is also
                    ' already in place when UnloadPrevFormLoaded runs.
                    gsPrevFormLoadedFlag = gsFormFlag
                    Call UnloadPrevFormLoaded()
                    ' gsFormFlag names the form ShowForm is to display. It changes only after
                    ' UnloadPrevFormLoaded has returned.
                    gsFormFlag = "frmWelcome"
                    Call ShowForm()

                Catch ex As Exception

                    Dim sProcName As String
                    ' GetCurrentMethod reports the enclosing method, so GeneralError receives
                    ' "GarmentToolbars" whichever branch failed.
                    sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
                    GeneralError(sProcName, ex)

                End Try

            Case "tbSave"

                ' Evaluation gate. When gbRetailMode is False, the user gets the notice and the
                ' method returns before any flag is touched. gsFormFlag and gsPrevFormLoadedFlag
                ' keep their values and the current form stays as it was.
                If gbRetailMode = False Then
                    sMess = "This program is running in evaluation mode." &
                    "  Saving files has been disabled."
                    CustomBox(sMess, 1)
                    'restore mouse icon
                    frmMain.Cursor = Cursors.Default
                    ' Returning here means the Try block below, and with it the switch to frmSave,
                    ' only runs in retail mode.
                    Exit Sub
                End If

                Try
                    ' Uses the same order as tbHome: save the current flag, unload, then switch
                    ' gsFormFlag to frmSave and show it.
                    gsPrevFormLoadedFlag = gsFormFlag
                    Call UnloadPrevFormLoaded()
                    gsFormFlag = "frmSave"
                    Call ShowForm()

                Catch ex As Exception

                    Dim sProcName As String
                    sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
                    GeneralError(sProcName, ex)


                End Try

            Case "tbPrint"

                Try

                    ' DoEvents handles any messages already waiting in the queue before the
                    ' current form is hidden.
                    Call Application.DoEvents()

                    ' Unlike tbHome and tbSave, the print path hides the current form through
                    ' HideForm and does not call UnloadPrevFormLoaded.
                    Call HideForm()

                    ' The previous flag is still recorded, so the hidden form's name is kept after
                    ' gsFormFlag changes to frmPrint.
                    gsPrevFormLoadedFlag = gsFormFlag

                    ' Print is switched on and save and open are switched off together. Code that
                    ' reads these three flags after ShowForm then finds print as the only active
                    ' style.
                    gbPrintStyle = True
                    gbSaveStyle = False
                    gbOpenStyle = False

                    ' The flag is set after the style flags, so all three are already in place
                    ' when ShowForm runs.
                    gsFormFlag = "frmPrint"
                    Call ShowForm()

                Catch ex As Exception
                    Dim sProcName As String
                    sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
                    GeneralError(sProcName, ex)
                End Try

            Case "tbHelp"

                ' Show opens the form modelessly, so control returns here at once; no error
                ' handler surrounds this call.
                frmHelp.Show()

        End Select

    End Sub

    ''' <summary>
    ''' Builds an HTML-formatted DevExpress SuperToolTip for one bar item and assigns it to the
    ''' item's SuperTip, replacing any tooltip the item had. The lookup key is the caption followed
    ''' by the shortcut display text in parentheses. For example, caption "Line" with shortcut text
    ''' "LI" gives "Line (LI)", and an item whose shortcut text is empty or Nothing gives a key like
    ''' "Copy Length ()". The key must equal one of GetTooltipItem's Case labels or the body holds
    ''' only line breaks. The caption is read once, so a later caption change does not update the
    ''' tooltip.
    ''' </summary>
    Friend Sub CreateSuperTooltip(ByVal barItem As BarItem)

        ' A new SuperToolTip and ToolTipItem are created on every call, so no two bar items share
        ' tooltip objects.
        Dim superTip As New SuperToolTip()
        Dim itemText As New ToolTipItem()

        Dim sTitle As String
        Dim sBodyText As String
        Dim sHeaderHR As String
        Dim sHeaderColor As String
        Dim sBreakColor As String
        Dim iSize As Int32
        Dim sSize As String
        Dim sBreak As String

        ' The header and break colors go into the <color=...> tags of the title. sSize is the
        ' value of the title's <size> tag as text, while iSize is the point size of the body font,
        ' so the title is sized 10 and the body is 9-point Verdana.
        sHeaderColor = "#4CA2C7"
        sBreakColor = "#7E6156"
        iSize = 9
        sSize = "10"
        ' Separator placed after the title. It starts with its own <br>, so it always begins on a
        ' new line below the bold heading.
        sBreak = "<br><p align=center>============================</p>"

        ' Set the maximum tooltip width.
        superTip.MaxWidth = 300

        ' Turn on Html text formatting
        superTip.AllowHtmlText = DefaultBoolean.True
        ' The font is set on the body item only; the title gets its face and size from the inline
        ' font and size tags built below.
        itemText.Font = New Font("Verdana", iSize, FontStyle.Regular)

        'look up tooltip text 
        sTitle = barItem.Caption & " (" & barItem.ShortcutKeyDisplayString & ")"
        ' The key is looked up before any markup is added, so GetTooltipItem's Case labels are
        ' plain text. itemText.Text is a property passed to a ByRef parameter, so VB copies the
        ' property in and copies sBodyText back into it after the call; that copy-back is what
        ' sets the body text. GetTooltipItem overwrites the incoming value at its first step.
        Call GetTooltipItem(sTitle, itemText.Text)

        ' set up title
        sTitle = "<font=Verdana><size=" & sSize & "><color=" & sHeaderColor & "><b>" & sTitle & "</b></color></size></font>"
        ' After the previous line wraps the key in font, size, color and bold tags, this appends a
        ' line break, a color tag in the break color and the separator. For "Line (LI)", the title
        ' reads as the bold colored "Line (LI)" with the separator line beneath it.
        sTitle = sTitle & "<br><color=" & sBreakColor & ">" & sBreak

        ' A lone <br> added as the last item leaves a blank line after the body text.
        sHeaderHR = "<br>"

        ' Add the title, the body text and a closing break.
        superTip.Items.AddTitle(sTitle)
        ' Items show in the order they are added: title, body text, then the closing break.
        superTip.Items.Add(itemText)
        superTip.Items.Add(sHeaderHR)

        ' Assign the SuperToolTip to the bar item.
        barItem.SuperTip = superTip


    End Sub

    ''' <summary>
    ''' Maps a tooltip key to HTML body text and returns it through the ByRef sBodyText. The
    ''' incoming value is discarded: the result starts with "&lt;br&gt;", the matching Case appends
    ''' its description, and a final "&lt;br&gt;" follows the Select. A key with no matching Case
    ''' therefore yields "&lt;br&gt;&lt;br&gt;". The text uses DevExpress HTML tags such as
    ''' &lt;b&gt; and &lt;color=red&gt;, which CreateSuperTooltip enables by turning on
    ''' AllowHtmlText. Lines are broken with ControlChars.NewLine.
    ''' </summary>
    Friend Sub GetTooltipItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        'set default to break
        sBodyText = "<br>"

        ' Keys are the caption-plus-shortcut strings built in CreateSuperTooltip, such as "Line
        ' (LI)" or "Help ()". If a button's caption or shortcut text changes, the matching Case
        ' label here must change with it, or that button's tooltip loses its description.
        Select Case sHelpItem
            Case "Align (AL)"
                sBodyText = sBodyText + "Align (AL) rotates a piece to meet another piece." & ControlChars.NewLine
            Case "Align Horizontal (AH)"
                sBodyText = sBodyText +
        "Align Horizontal (AH) rotates objects to the horizontal axis." & ControlChars.NewLine
            Case "Align Vertical (AV)"
                sBodyText = sBodyText +
        "Align Vertical (AV) rotates objects to the vertical axis." & ControlChars.NewLine

            Case "Arc (AR)"
                sBodyText = sBodyText +
        "Arc (AR) creates a three point arc with the two end points and a " &
        "point along the arc specified." & ControlChars.NewLine

            Case "Calculator (CA)"
                sBodyText = sBodyText +
        "Calculator (CA) provides basic calculator functions for adding, subtracting, multiplying, " &
        "and dividing as well as calculating the circumference and radius of circles." & ControlChars.NewLine

            Case "Calculate and Scale (CT)"
                sBodyText = sBodyText +
        "Calculate and Scale (CT) can be used to scale patterns digitized from photographs to their correct size." & ControlChars.NewLine

            Case "Change Object Settings (CH)"
                sBodyText = sBodyText +
        "Change Object Settings (CH) changes the color, style, or width of existing <b>selected</b> objects." & ControlChars.NewLine

            ' Second key for the same tool, with the same text as the Case above, so either
            ' caption finds a description.
            Case "Change Settings (CH)"
                sBodyText = sBodyText +
        "Change Object Settings (CH) changes the color, style, or width of existing <b>selected</b> objects." & ControlChars.NewLine

            Case "Circle (CI)"
                sBodyText = sBodyText +
        "Circle (CI) draws circles based on a center point and radius."

            Case "Construction Points (CP)"
                sBodyText = sBodyText +
        "Construction Points (CP) toggles the display of construction points on and off." &
        "  Construction points appear as a tiny ""x"" on each object and do not print." & ControlChars.NewLine & ControlChars.NewLine

            Case "Continuous Curve (CC)"
                sBodyText = sBodyText +
        "Continuous Curve (CC) draws multiple curve segments which each click or snap of the mouse button." & ControlChars.NewLine

            Case "Continuous Line (CL)"
                sBodyText = sBodyText +
        "Continuous Line (CL) draws multiple line segments which each click or snap of the mouse button." & ControlChars.NewLine

            ' Empty parentheses in the key mean this item's shortcut display text is empty, so the
            ' key ends in "()".
            Case "Copy Length ()"
                sBodyText = sBodyText +
        "Copy Length copies the length displayed in the Length text box to the Windows Clipboard.  Use Ctrl-V to paste " &
        "the length into other text boxes." & ControlChars.NewLine

            Case "Copy Objects (CO)"
                sBodyText = sBodyText +
        "Copy Objects (CO) makes an exact duplicate of the selected objects." & ControlChars.NewLine

            Case "Copy Radial (RC)"
                sBodyText = sBodyText +
        "Copy Radial (RC) creates one or more copies of selected objects radiating around a center point." & ControlChars.NewLine

            Case "Curve (CV)"
                sBodyText = sBodyText +
        "Curve (CV) draws a curve object." & ControlChars.NewLine

            Case "Dart Transfer (DT)"
                sBodyText = sBodyText +
        "Dart Transfer (DT) is used to rotate darts to create new styles." & ControlChars.NewLine

            Case "Decimal Chart (DC)"
                sBodyText = sBodyText +
        "Decimal Chart (DC) display the fractions to decimals conversion chart." & ControlChars.NewLine

            Case "Delete (ER)"
                sBodyText = sBodyText +
        "Delete (ER) erases selected objects from the drawing." & ControlChars.NewLine

            Case "Delete Invalid Objects (DI)"
                sBodyText = sBodyText +
        "Delete Invalid Objects (DI) removes objects that are smaller than 0.15 inches (0.3 cm))" & ControlChars.NewLine

            Case "Exit Line for Line (FX)"
                sBodyText = sBodyText +
        "Exit Pattern Design (FX) closes the Pattern Design module."

            Case "Exit to System Manager ()"
                sBodyText = sBodyText +
        "Exit to System Manager closes the Pattern Design module and opens the Cameo System Manager."

            Case "Flip Horizontal (FH)"
                sBodyText = sBodyText +
        "Flip Horizontal (FH) changes the orientation of objects right side up " &
        "or upside down around a horizontal axis." & ControlChars.NewLine

            Case "Flip Vertical (FV)"
                sBodyText = sBodyText +
        "Flip Vertical (FV) changes the orientation of objects from left to right " &
        "or right to left around a vertical axis." & ControlChars.NewLine

            Case "Fold Out (FD)"
                sBodyText = sBodyText +
        "Fold Out (FD) provides a tool for creating hem allowances when " &
        "the seams taper to the hemline." & ControlChars.NewLine
                ' Notes are separated from the description by a <br> and open with a red bold NOTE
                ' label. The other Cases that carry notes use the same layout.
                sBodyText = sBodyText + "<br>"

                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color>  " &
                            "Use Fold Out <b>before</b> adding seam allowances." & ControlChars.NewLine

            Case "Grid Settings (GR)"
                sBodyText = sBodyText +
                    "Grid Settings (GS) sets the the size and color of the grid." & ControlChars.NewLine

            Case "Grid View (GV)"
                sBodyText = sBodyText +
                            "Grid View (GV) turns the display of the grid on and off." & ControlChars.NewLine

            Case "Grid Delete (GD)"
                sBodyText = sBodyText +
        "Grid Delete (GD) deletes the grid." & ControlChars.NewLine

            Case "Group Objects (Ctrl+G)"
                sBodyText = sBodyText +
        "Group Objects (CTRL G) " &
        """blocks"" groups of objects so they act as one object." & ControlChars.NewLine
            Case "Help ()"
                sBodyText = sBodyText +
        "Help opens the program help screen." & ControlChars.NewLine

            Case "Intersect (IN)"
                sBodyText = sBodyText +
        "Intersect (IN) lengthens or shortens objects to meet other objects." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                ' Text appended this way stays in one string, so the note appears within the body
                ' item and not as a separate tooltip item.
                sBodyText = sBodyText +
        "<color=red><b>NOTE:</b></color> Intersect (IN) only works with <b>LINES</b> and <b>ARCS</b>." & ControlChars.NewLine

            Case "Line (LI)"
                sBodyText = sBodyText +
        "Line (LI) draws a two point line." & ControlChars.NewLine

            Case "Locate Mid Point (LM)"
                sBodyText = sBodyText +
        "Locate Mid Point (LM) places a point at the mid point of a selected line or arc." & ControlChars.NewLine

            Case "Locate Points (LP)"
                sBodyText = sBodyText +
                    "Locate Points (LP) allows precise placement of a point on a line or arc." & ControlChars.NewLine


            Case "Match Object (MO)"
                sBodyText = sBodyText +
                            "Match Object (MO) changes " _
                           & "the current default object properties for type, " & "color, width, and " &
                            "style to match the settings of the <b>selected</b> object." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"

                ' Match Object appends two notes, each with its own <br> before it, so they appear
                ' as separate paragraphs under the description.
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> " &
                            "Use Quick Change (QC) to change the selected objects to match the new object settings." & ControlChars.NewLine

                sBodyText = sBodyText + "<br>"

                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> " &
                            "Choose Reset Object Defaults (RF) to reset properties for type, " &
                            "color, style, and width back to their default setttings." & ControlChars.NewLine

            Case "Measure Angle (MA)"
                sBodyText = sBodyText +
                       "Measure Angle (MA) determines the angle between two lines and reports the result." & ControlChars.NewLine

            Case "Measure Distance (MS)"
                sBodyText = sBodyText +
                    "Measure Distance (MS) measures the distance of selected segments." & ControlChars.NewLine

            Case "Measure X/Y (MX)"
                sBodyText = sBodyText +
                    "Measure X/Y (MX) measures the distance between two points and reports that distance as the X (horizontal) distance and Y (vertical) distance." & ControlChars.NewLine

            Case "Merge (FM)"
                sBodyText = sBodyText +
                        "Merge (FM) retains the objects in the current drawing and adds the " _
                       & "selected file to the existing objects." & ControlChars.NewLine

            Case "Mirror (MI)"
                sBodyText = sBodyText +
        "Mirror (MI) creates a mirror image copy of selected objects. The original selection is retained." & ControlChars.NewLine

            Case "Mitre (MT)"
                sBodyText = sBodyText +
                        "Mitre (MT) is used to soften a sharp corner with a straight-line bevel. " & ControlChars.NewLine

            Case "Move Dart Point (MD)"
                sBodyText = sBodyText +
        "Move Dart Point (MD) relocates the dart end point away from the apex of the bust point." & ControlChars.NewLine

                sBodyText = sBodyText + "<br>"

                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color>  " &
                            "Dart ends must be closed before using Move Dart Point." & ControlChars.NewLine

            Case "Move Point (MP)"
                sBodyText = sBodyText +
        "Move Point (MP) moves one point on an object or points shared by two or more objects " &
        "to a new location changing the size or shape of the objects that " &
        "are defined by that point." & ControlChars.NewLine

            Case "Name and Group (NG)"
                sBodyText = sBodyText +
        "Name and Group (NG)  provides the ability to group a pattern, name it, and associate" &
        " it with a size range and size." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                    "<color=red><b>NOTE:</b></color> " &
                    "Size ranges must be created in the Grading module to appear in the size ranges list." & ControlChars.NewLine

            Case "New (Ctrl+N)"
                sBodyText = sBodyText +
        "New (CTRL+N) clears the drawing screen.  This command CANNOT be undone." & ControlChars.NewLine

            Case "Notches (NT)"
                sBodyText = sBodyText +
        "Notches (NT) provides a quick method for adding notches to " _
       & "<b>LINES</b> and <b>ARCS</b> on patterns." & ControlChars.NewLine

            Case "Object Information (OI)"
                sBodyText = sBodyText +
        "Object Information (OI) provides a detailed description of each " _
       & "selected object including type, location in the drawing, and length." & ControlChars.NewLine

            Case "Object Manager (OM)"
                sBodyText = sBodyText +
        "Object Manager (OM) displays the list of object " &
        "types to select, print, and erase objects by type." & ControlChars.NewLine
            Case "Object Selection Filter (BF)"
                sBodyText = sBodyText +
        "Object Selection Filter (BF) selects all objects of a specified kind including" &
        " arcs, circles, lines, points, symbols, and text." & ControlChars.NewLine

            Case "Object Settings (OP)"
                sBodyText = sBodyText +
        "Object Settings (OP) sets the color, style and width " _
        & "of all <b>new</b> objects placed in the drawing." & ControlChars.NewLine

            Case "Offset (OF)"
                sBodyText = sBodyText +
        "Offset (OF) creates a parallel matching line or arc at a fixed distance from a selected object." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"

                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> " &
                            "Offset (OF) only works with <b>LINES</b> and <b>ARCS</b>." & ControlChars.NewLine

            Case "Open (Ctrl+O)"
                sBodyText = sBodyText +
        "Open Files (FO) clears the current drawing window and opens the selected file." & ControlChars.NewLine

            Case "Open File Manager ()"
                sBodyText = sBodyText +
        "Open File Manager opens Windows File Manager to the program folder."

            ' Besides the description, this entry appends two notes, each preceded by a <br>.
            Case "Pattern Viewer (PV)"
                sBodyText = sBodyText +
        "The Pattern Viewer opens pattern files associated " _
        & "With style sheets including client files and graded nests created." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> Pattern files that are opened" &
                            " through Pattern Viewer will be renamed." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> You cannot make changes to a pattern file that has been associated with a pattern sheet." & ControlChars.NewLine

            Case "Pattern Viewer"
                sBodyText = sBodyText +
        "The Pattern Viewer opens pattern files associated " _
        & "With style sheets including client files and graded nests created." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> Pattern files that are opened" &
                            " through Pattern Viewer will be renamed." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> You cannot make changes to a pattern file that has been associated with a pattern sheet." & ControlChars.NewLine

            Case "Pan Once (PA)"
                sBodyText = sBodyText +
        "Pan Once (PA) shifts the view once without changing the drawing magnification." & ControlChars.NewLine

            Case "Pan (ALT)"
                sBodyText = sBodyText +
         "Pan (ALT) shifts the view without changing the drawing magnification." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"

                sBodyText = sBodyText +
                          "<color=red><b>NOTE:</b></color> Press ESCAPE to end Pan." & ControlChars.NewLine

            Case "Place Symbol (PS)"
                sBodyText = sBodyText +
        "Place Symbol (PS) is used to add pattern marking symbols such as " &
        "buttonholes, fold lines and grainlines." & ControlChars.NewLine

            Case "Point (PO)"
                sBodyText = sBodyText +
        "Standard Points (PO) are actual objects placed on the screen to " &
        "mark exact locations." & ControlChars.NewLine

            Case "Print/Plot (Ctrl+P)"
                sBodyText = sBodyText +
        "Print/Plot (Ctrl+P) opens the print screen." & ControlChars.NewLine

            ' The ON and OFF forms of this caption share one text, so the item finds its
            ' description whichever state its caption shows when the tooltips are built.
            Case "Print Registration Marks - ON ()"
                sBodyText = sBodyText +
        "Print Registration Marks toggles the display of the print screen registration marks and row and column numbers on printed patterns."

            Case "Print Registration Marks - OFF ()"
                sBodyText = sBodyText +
        "Print Registration Marks toggles the display of the print screen registration marks and row and column numbers on printed patterns."

            Case "Quick Change (QC)"
                sBodyText = sBodyText +
        "Quick Change (QC) changes the color, width, style and type object properties of the " &
        "selected objects to the current object settings." & ControlChars.NewLine

            Case "Rectangle (RE)"
                sBodyText = sBodyText +
                       "Rectangle (RE) draws a four point rectangle." & ControlChars.NewLine

            Case "Reprint (RP)"
                sBodyText = sBodyText +
        "Reprint (RP) opens the reprint patterns screen." & ControlChars.NewLine
            Case "Reset Docker Location ()"
                sBodyText = sBodyText +
    "Reset Docker Location resets the docker pop up screen to its original default location." & ControlChars.NewLine
            Case "Reset Object Defaults (RF)"
                sBodyText = sBodyText +
    "Reset Object Defaults resets the program defaults for color, width, style, and type " &
    "if Match Object (MO) has changed the defaults." & ControlChars.NewLine

            Case "Rotate (RO)"
                sBodyText = sBodyText +
                        "Rotate (RO) provides a free hand method for rotating." & ControlChars.NewLine

            Case "Rotate by Angle (RA)"
                sBodyText = sBodyText +
    "Rotate by Angle (RA) rotates selected objects around a pivot point. " &
    "The angle of rotation is defined by entering the degrees to rotate." & ControlChars.NewLine

            Case "Rotate by Units (RU)"
                sBodyText = sBodyText +
    "Rotate by Units (RU) rotates selected objects around a pivot point. " &
    "The angle of rotation is defined by entering the distance to rotate." & ControlChars.NewLine

            Case "Rounding (RN)"
                sBodyText = sBodyText +
    "Rounding (RN) joins and trims two <b>LINES</b> with an arc of a specified radius that is connected to both lines." & ControlChars.NewLine

            Case "Save As (FA)"
                sBodyText = sBodyText +
    "Save As (FA) saves the current drawing under a new file name and " &
    "renames the current drawing to that name." & ControlChars.NewLine

            Case "Save (Ctrl+S)"
                sBodyText = sBodyText +
    "Save (CTRL S) saves the current drawing to the current name " &
    "<b>overwriting</b> the existing file." & ControlChars.NewLine

            Case "Save to Cut File (FT)"
                sBodyText = sBodyText +
    "Save patterns to an AutoCAD formatted DXF file that can be read by " &
    "many automatic cutters." & ControlChars.NewLine

            Case "Save to DXF ()"
                sBodyText = sBodyText +
    "Save to DXF exports the current drawing file to a standard AutoCAD DXF file."

            Case "Save to PNG ()"
                sBodyText = sBodyText +
    "Save to PNG exports the current drawing file to a PNG image file."

            Case "Save Symbol (SY)"
                sBodyText = sBodyText +
    "Save Symbol (YS) is used to create and save user-drawn pattern making symbols." & ControlChars.NewLine

            Case "Scale (SZ)"
                sBodyText = sBodyText +
                        "Scale (SZ) changes the height or width (or both) of selected objects " _
                        & "by the percentages entered." & ControlChars.NewLine

            ' A Case with a comma-separated list matches any of its values, so both keys get the
            ' Scissors text and its note.
            Case "Break (BR)", "Scissors (BR)"
                sBodyText = sBodyText +
                           "Scissors (BR) breaks one object into two objects." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> Scissors (BR) only works with <b>LINES</b> and <b>ARCS</b>." & ControlChars.NewLine

            Case "Seam Allowances (SL)"
                sBodyText = sBodyText +
                        "Seam Allowances (SL) can be used to add seam allowances to sew lines " &
                        "that form a continuous boundary." & ControlChars.NewLine
                sBodyText = sBodyText + "<br>"
                sBodyText = sBodyText +
                            "<color=red><b>NOTE:</b></color> Seam Allowances (SL) only works with <b>LINES</b> and <b>ARCS</b>." & ControlChars.NewLine

            Case "Segment (SG)"
                sBodyText = sBodyText +
        "Segment (SG) can be used to break a line or arc into two " & "or more lines or arcs." & ControlChars.NewLine

            Case "Select Adjoining (SJ)"
                sBodyText = sBodyText +
        "Select Adjoining (SJ) selects all objects that form a " &
        "continuous boundary with the first object selected." & ControlChars.NewLine

            Case "Select All (SA)"
                sBodyText = sBodyText +
        "Select All (SA) selects all visible objects in the drawing." & ControlChars.NewLine

            Case "Select Crossing (SC)"
                sBodyText = sBodyText +
        "Select Crossing (SC) selects all visible objects inside or " &
        "touching a user-drawn rectangle." & ControlChars.NewLine

            Case "Color Select (CS)"
                sBodyText = sBodyText +
    "Color Select (CS) selects all objects that are the same color as the first selected object." & ControlChars.NewLine

            Case "Reverse Selection (RS)"
                sBodyText = sBodyText +
        "Reverse Selection (RS) reverses the selection set." & ControlChars.NewLine

            Case "Select Multiple Objects ()"
                sBodyText = sBodyText +
    "Select Multiple Objects is used in touch screen mode to allow the selection of more than one object." & ControlChars.NewLine

            Case "Select Symbols (SB)"
                sBodyText = sBodyText +
        "Select Symbols (SB) selects all symbols that are the same as the " &
        "currently selected symbol." & ControlChars.NewLine

            Case "Selection Filter (SF)"
                sBodyText = sBodyText +
                    "Selection Filter (SF) sets properties to use when selecting " &
                    "objects such as kind, type, style, and width." & ControlChars.NewLine

            Case "Show Home Screen ()"
                sBodyText = sBodyText +
                            "Show Home Screen closes the drawing window and opens the Home screen."

            Case "Size Manager (SR)"
                sBodyText = sBodyText +
                        "The Size Manager (SR) displays the detected sizes in the nest " &
                        "and provides a list of those sizes." & ControlChars.NewLine
            Case "Slash/Pivot (SV)"
                sBodyText = sBodyText +
        "Slash/Pivot (SV) is used to create styles where a section of a pattern is rotated " &
        "around a pivot point" & ControlChars.NewLine
            Case "Slash/Spread (SS)"
                sBodyText = sBodyText +
        "Slash/Spread (SS) is used to create styles where sections of the pattern " _
        & "are spread apart." & ControlChars.NewLine

            Case "Snap Midpoint (SM)"
                sBodyText = sBodyText +
        "Snap Midpoint (SM) finds the midpoint of a line or arc." & ControlChars.NewLine

            Case "Snap Object (SO)"
                sBodyText = sBodyText +
        "Snap Object (SO) is used in drawing or editing operations to locate a point " &
        "on an object when the specific location on the object is not critical." & ControlChars.NewLine
            Case "Snap 2 Points (S2)"
                sBodyText = sBodyText +
    "Snap 2 Points (S2) places a standard point midway between two points." & ControlChars.NewLine
            Case "Specification (SK)"
                sBodyText = sBodyText +
        "Specification (SK) is used to measure and add dimensions to objects." & ControlChars.NewLine

            Case "Square Line (SQ)"
                sBodyText = sBodyText +
        "Square Line (SQ) draws a line perpendicular to an existing line or arc at the end point selected." & ControlChars.NewLine

            Case "Stretch (ST)"
                sBodyText = sBodyText +
                       "Use Stretch (ST) to lengthen or shorten selected objects." & ControlChars.NewLine

            Case "Tape Measure (TM)"
                sBodyText = sBodyText +
                       "Tape Measure (TM) add, subtracts, multiplies, and divides the lengths of selected objects." & ControlChars.NewLine
            Case "Touch Screen Mode (TS)"
                sBodyText = sBodyText +
        "Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional " &
        "buttons will be available for devices with touch screens." & ControlChars.NewLine
            Case "True Dart (TD)"
                sBodyText = sBodyText +
                       "True Dart (TD) is used to close off the open end of a dart." & ControlChars.NewLine

            Case "True Pleat (TP)"
                sBodyText = sBodyText +
                       "True Pleat (TP) is used to close off the open end of a pleat." & ControlChars.NewLine

            Case "Text (TE)"
                sBodyText = sBodyText +
                       "Text (TE) is used to add labels or notes to a drawing." & ControlChars.NewLine

            ' Both trace-mode captions share one description, as with the print registration marks
            ' entries.
            Case "Trace Mode - ON (TR)", "Trace Mode - OFF (TR)"

                sBodyText = sBodyText +
        "Trace Mode toggles tracing mode on and off, " &
        "locks the image layer, and changes object settings." & ControlChars.NewLine
            Case "Type Selection Filter (TF)"
                sBodyText = sBodyText +
    "Type Selection Filter (TF) selects all objects that are the same as the selected object (sew line, cut line, ,etc.)" & ControlChars.NewLine
            Case "Unalign (UA)"
                sBodyText = sBodyText +
        "UnAlign (UA) replaces an aligned pattern back in its original orientation." & ControlChars.NewLine

            Case "Ungroup Objects (Ctrl+U)"
                sBodyText = sBodyText +
                       "UnGroup Objects (CTRL U) is used to break apart patterns that have been grouped " &
                       "so they can be edited." & ControlChars.NewLine

            Case "Ungroup Objects Override (UX)"
                sBodyText = sBodyText +
        "Ungroup Objects Override (UX) explodes symbols that were set to NOT Explodable when saved." & ControlChars.NewLine

            Case "Undo (Ctrl+Z)"
                sBodyText = sBodyText +
        "Undo (Ctrl+Z) reverses the last drawing or editing operation performed by a tool." & ControlChars.NewLine

            ' Either units caption, inches or centimeters, maps to the same toggle description.
            Case "Units: IN ()", "Units: CM ()"
                sBodyText = sBodyText +
        "Units toggles the display units between inches and centimeters." & ControlChars.NewLine

            Case "Zoom All (ZA)"
                sBodyText = sBodyText +
         "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification." & ControlChars.NewLine

            Case "Zoom Window (ZW)"
                sBodyText = sBodyText +
         "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents." & ControlChars.NewLine

            Case "Zoom In (ZI)"
                sBodyText = sBodyText +
         "Zoom In (ZI) enlarges the image size." & ControlChars.NewLine

            Case "Zoom Out (ZO)"
                sBodyText = sBodyText +
                         "Zoom Out (ZO) reduces the image size." & ControlChars.NewLine

            Case "Zoom Previous (ZP)"
                sBodyText = sBodyText +
        "Zoom Previous (ZP) returns to the previous zoom." & ControlChars.NewLine

            Case "Zoom Selected (ZS)"
                sBodyText = sBodyText +
    "Zoom Selected (ZS) zooms selected objects to their largest magnification." & ControlChars.NewLine

        End Select

        ' The closing break is appended for every key, matched or not, so the body always ends in
        ' a line break.
        sBodyText = sBodyText + "<br>"

    End Sub

    ''' <summary>
    ''' Hides two bar items, then builds a tooltip for each listed editor item with one
    ''' CreateSuperTooltip call apiece. Each tooltip is computed from the item's Caption and
    ''' ShortcutKeyDisplayString at the time of the call, so this must run after those are set. An
    ''' item not listed here keeps whatever SuperTip it already had. Running it again builds new
    ''' tooltips and replaces the existing ones on every listed item.
    ''' </summary>
    Friend Sub LoadSuperToolTips()

        'hide the reference lines and fill symbol buttons
        frmEditor.btnRefLines.Visibility = BarItemVisibility.Never
        ' BarItemVisibility.Never hides every link of these two items; neither is passed to
        ' CreateSuperTooltip below.
        frmEditor.btnFillSymbol.Visibility = BarItemVisibility.Never

        ' File commands. Each call makes a separate tooltip, and the list order has no effect on
        ' the result.
        CreateSuperTooltip(frmEditor.btnNew)
        CreateSuperTooltip(frmEditor.btnOpen)
        CreateSuperTooltip(frmEditor.btnMerge)
        CreateSuperTooltip(frmEditor.btnViewer)
        CreateSuperTooltip(frmEditor.btnSave)
        CreateSuperTooltip(frmEditor.btnSaveAs)
        CreateSuperTooltip(frmEditor.btnCut)
        CreateSuperTooltip(frmEditor.btnDXF)
        CreateSuperTooltip(frmEditor.btnPNG)
        CreateSuperTooltip(frmEditor.btnPrint)
        CreateSuperTooltip(frmEditor.btnReprint)
        CreateSuperTooltip(frmEditor.btnPrintMarks)
        CreateSuperTooltip(frmEditor.btnOpenFolder)
        CreateSuperTooltip(frmEditor.btnHome)
        CreateSuperTooltip(frmEditor.btnSysMgr)
        CreateSuperTooltip(frmEditor.btnExit)

        ' Selection tools. Each item's caption and shortcut must form one of the selection keys in
        ' GetTooltipItem, such as "Select All (SA)".
        CreateSuperTooltip(frmEditor.btnSelectAdjoining)
        CreateSuperTooltip(frmEditor.btnSelectAll)
        CreateSuperTooltip(frmEditor.btnSelectCrossing)
        CreateSuperTooltip(frmEditor.btnColorSelect)
        CreateSuperTooltip(frmEditor.btnReverseSelect)
        CreateSuperTooltip(frmEditor.btnSelectSymbols)
        CreateSuperTooltip(frmEditor.btnSelectionFilter)
        CreateSuperTooltip(frmEditor.btnSelectMulti)
        CreateSuperTooltip(frmEditor.btnBFTool)
        CreateSuperTooltip(frmEditor.btnTFTool)

        ' Drawing tools. A mismatch between any of these captions and its Case label shows up as a
        ' tooltip with a title but an empty body.
        CreateSuperTooltip(frmEditor.btnLine)
        CreateSuperTooltip(frmEditor.btnArc)
        CreateSuperTooltip(frmEditor.btnCircle)
        CreateSuperTooltip(frmEditor.btnContLine)
        CreateSuperTooltip(frmEditor.btnContinuousCurve)
        CreateSuperTooltip(frmEditor.btnCurve)
        CreateSuperTooltip(frmEditor.btnRectangle)
        CreateSuperTooltip(frmEditor.btnText)
        CreateSuperTooltip(frmEditor.btnSpec)
        CreateSuperTooltip(frmEditor.btnPoint)

        ' Copy, flip, locate, mirror, move, rotate, scale and scissors tools.
        CreateSuperTooltip(frmEditor.btnCopy)
        CreateSuperTooltip(frmEditor.btnCopyRadial)
        CreateSuperTooltip(frmEditor.btnFlipH)
        CreateSuperTooltip(frmEditor.btnFlipV)
        CreateSuperTooltip(frmEditor.btnLocatePt)
        CreateSuperTooltip(frmEditor.btnLocateMid)
        CreateSuperTooltip(frmEditor.btnMirror)
        CreateSuperTooltip(frmEditor.btnMovePoint)
        CreateSuperTooltip(frmEditor.btnRotate)
        CreateSuperTooltip(frmEditor.btnRotateAngle)
        CreateSuperTooltip(frmEditor.btnRotateUnits)
        CreateSuperTooltip(frmEditor.btnScale)
        CreateSuperTooltip(frmEditor.btnScissors)

        ' Segment, square-line and stretch tools, then the dart, slash, pleat, fold-out and align
        ' tools.
        CreateSuperTooltip(frmEditor.btnSegment)
        CreateSuperTooltip(frmEditor.btnSquareLine)
        CreateSuperTooltip(frmEditor.btnStretch)
        CreateSuperTooltip(frmEditor.btnDartTransfer)
        CreateSuperTooltip(frmEditor.btnSlashSpread)
        CreateSuperTooltip(frmEditor.btnSlashPivot)
        CreateSuperTooltip(frmEditor.btnTrueDart)
        CreateSuperTooltip(frmEditor.btnTruePleat)
        CreateSuperTooltip(frmEditor.btnMoveDart)
        CreateSuperTooltip(frmEditor.btnFoldOut)
        CreateSuperTooltip(frmEditor.btnAlign)
        CreateSuperTooltip(frmEditor.btnAH)
        CreateSuperTooltip(frmEditor.btnAV)
        CreateSuperTooltip(frmEditor.btnUnalign)

        ' Measuring tools, followed by the mitre, rounding, intersect, offset and seam tools.
        CreateSuperTooltip(frmEditor.btnMeasure)
        CreateSuperTooltip(frmEditor.btnMeasureAngle)
        CreateSuperTooltip(frmEditor.btnMeasureXY)
        CreateSuperTooltip(frmEditor.btnTapeMeasure)
        CreateSuperTooltip(frmEditor.btnMT)
        CreateSuperTooltip(frmEditor.btnRN)
        CreateSuperTooltip(frmEditor.btnIntersect)
        CreateSuperTooltip(frmEditor.btnOffset)
        CreateSuperTooltip(frmEditor.btnSeams)

        ' Symbol and notch tools, zoom and pan, and the object manager and object settings tools.
        CreateSuperTooltip(frmEditor.btnPlaceSymbol)
        CreateSuperTooltip(frmEditor.btnNotches)
        CreateSuperTooltip(frmEditor.btnSaveSymbol)
        CreateSuperTooltip(frmEditor.btnZoomAll)
        CreateSuperTooltip(frmEditor.btnZoomWindow)
        CreateSuperTooltip(frmEditor.btnZoomIn)
        CreateSuperTooltip(frmEditor.btnZoomOut)
        CreateSuperTooltip(frmEditor.btnZoomPrevious)
        CreateSuperTooltip(frmEditor.btnZoomSelected)
        CreateSuperTooltip(frmEditor.btnPan)
        CreateSuperTooltip(frmEditor.btnObjectManager)
        CreateSuperTooltip(frmEditor.btnObjectSettings)
        CreateSuperTooltip(frmEditor.btnChange)
        CreateSuperTooltip(frmEditor.btnCHQuick)

        ' Match, information, reset, erase-invalid and group tools.
        CreateSuperTooltip(frmEditor.btnMatch)
        CreateSuperTooltip(frmEditor.btnObjectInfo)
        CreateSuperTooltip(frmEditor.btnResetObjects)
        CreateSuperTooltip(frmEditor.btnEraseInvalid)
        CreateSuperTooltip(frmEditor.btnGroup)
        CreateSuperTooltip(frmEditor.btnUngroup)
        CreateSuperTooltip(frmEditor.btnNameGroup)
        CreateSuperTooltip(frmEditor.btnUngroupOverride)

        ' Construction points, calculators, decimal chart and size manager.
        CreateSuperTooltip(frmEditor.btnConstPt)
        CreateSuperTooltip(frmEditor.btnCalculator)
        CreateSuperTooltip(frmEditor.btnCalcScale)
        CreateSuperTooltip(frmEditor.btnDecimalChart)
        CreateSuperTooltip(frmEditor.btnSizes)

        ' Grid commands and the units toggle.
        CreateSuperTooltip(frmEditor.btnSetGrid)
        CreateSuperTooltip(frmEditor.btnViewGrid)
        CreateSuperTooltip(frmEditor.btnDeleteGrid)
        CreateSuperTooltip(frmEditor.btnUnits)

        CreateSuperTooltip(frmEditor.btnUndo)
        CreateSuperTooltip(frmEditor.btnErase)
        CreateSuperTooltip(frmEditor.btnResetDocker)
        CreateSuperTooltip(frmEditor.btnTS)
        ' chkTR is passed like the buttons; CreateSuperTooltip accepts any BarItem, so a check
        ' item gets its tooltip the same way.
        CreateSuperTooltip(frmEditor.chkTR)
        CreateSuperTooltip(frmEditor.btnCopyLength)

        ' Help is built last. Order matters only for time taken, since each call touches just its
        ' own item.
        CreateSuperTooltip(frmEditor.btnHelp)

    End Sub
End Module
