' Builds the help page body for the Made to Fit topics. One routine takes a help item name and
' appends to a caller-owned string: an H1 header, then topic-specific paragraph rows, bullet lists
' and notes. It also places screenshots with captions through PlaceHelpImageBelow. The text flows
' through the ByRef sBodyText argument, while image placement uses the module-level fields
' sImageName, sCaption, sImagePath and sColSpan, which this file shares with the rest of modHelp.
' Within a topic, images placed mid-branch are handed over at once, and the branch's last image is
' only recorded so that a single call after the Select places it.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraPrinting.Native
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit.Services
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.Fields


Partial Module modHelp

#Region "Cameo Home Screen Help"

    ''' <summary>
    ''' Appends help content for sHelpItem to sBodyText, which belongs to the caller and is never
    ''' cleared here, so each helper call adds to the end in the order written. The routine also
    ''' leaves sImageName and sCaption holding the last image it placed, so other code reading those
    ''' module fields afterwards sees that topic's final screenshot.
    ''' </summary>
    Friend Sub GetMTFHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        'This routine returns the desired help text string
        sImageName = ""
        ' Both fields are reset before anything else because a branch may assign only one of them.
        ' The Made to Fit Tasks branch sets sImageName but never sCaption, so its empty caption at
        ' the final placement comes from this reset.
        sCaption = ""

        'Inset the Header
        Call InsertHelpH1(sHelpItem, sBodyText)

        ' The header for sHelpItem has already been appended, so even an item name with no
        ' matching Case gets an H1 above the Case Else prompt. Labels listed together on one Case,
        ' such as the two Garment Types names, are aliases that produce identical output.
        Select Case sHelpItem
            ' Introductory topic: one paragraph followed by three screenshots. The first two are
            ' placed inside the branch and the third is left for the shared placement after the
            ' Select.
            Case "Made to Fit"

                ' InsertHelpRow appends one paragraph row to sBodyText. The text goes in as
                ' written, so any HTML inside it, like the strong tags used in later topics, is
                ' kept as markup.
                InsertHelpRow("Made to Fit provides the ability to alter the patterns you create to any client measurements. Patterns developed to fit a Base size will grow and shrink in the correct places to fit a Client. ", sBodyText)

                'Insert image of Cameo Home screen
                sImageName = sImagePath & "MTF\MTFHome.png"
                sCaption = "Made to Fit on Cameo HomeScreen"
                ' PlaceHelpImageBelow is called with only the image name and caption; sBodyText is
                ' not among its arguments, so images are not added through the text parameter this
                ' routine builds.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                'Insert image of Made to Fit Home screen
                sImageName = sImagePath & "HomeScreens\MTFHome.png"
                ' The file name MTFHome.png repeats the one above but comes from the HomeScreens
                ' folder, so only the folder in the path tells the two images apart.
                sCaption = "Made to Fit Home Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Assigned but not placed here: the call after End Select places this Altered
                ' Patterns image, so it ends the topic after the two screenshots above.
                sImageName = sImagePath & "MTF\MTF1.png"
                sCaption = "Altered Patterns"

            ' Appendix topic. The image is assigned before any text, but because it is placed only
            ' after End Select it still appears after the garment list and the closing definitions
            ' paragraph.
            Case "Garment Types", "Garment Types - MTF"

                'Appendix
                sImageName = sImagePath & "MTF\GarmentTypes.png"
                sCaption = "Garment Types"
                ' Introductory paragraph for the list that follows; the garment names below are
                ' the types the text says can be altered.
                InsertHelpRow("Garment types are selected when creating Style Sheets in Style Manager.  It is critical to the Made to Fit process that you select the correct garment type.  The following garment types can be altered in Made to Fit: ", sBodyText)

                ' Opens a bullet-list row. Each AppendBulletItemHTMLArrow call up to
                ' EndBulletListRowHTML adds one item to it, so the open and end calls must stay
                ' paired around the items. The span passed in comes from the module field
                ' sColSpan, which this routine never sets.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                ' GetArrowColor is evaluated again for every item rather than once per list, so
                ' each arrow uses whatever it returns at that call. Eleven garment types are
                ' listed, and their order here is their display order.
                AppendBulletItemHTMLArrow(GetArrowColor, "Blouses", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Shirts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Dresses", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Sheaths", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Jackets", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Jumpsuits", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Coveralls", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Skirts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pants", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bodysuits", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Leotards", sBodyText)

                ' Closes the list row opened above, so the definitions paragraph that follows is
                ' appended as its own row after the list.
                EndBulletListRowHTML(sBodyText)

                ' The definitions separate dresses from sheaths and jumpsuits from coveralls by
                ' whether a waistline seam exists, the distinction the reader needs when choosing
                ' a garment type.
                InsertHelpRow("For Made to Fit, dresses are defined as a garment (bodice and skirt) attached with a waistline seam.  Sheaths are skirted garments that do not have a waistine seam.  Jumpsuits are garments (bodice and pants) attached with a waistline seam.  Coveralls are one-piece garments with a crotch and no waistline seam.", sBodyText)

            ' Checklist topic made only of a lead-in paragraph and one list, with no screenshot.
            Case "Made to Fit Tasks"

                ' Clearing sImageName here means the final PlaceHelpImageBelow call receives an
                ' empty name together with the empty caption from the reset at the top. How an
                ' empty name is handled is decided inside that routine.
                sImageName = ""

                InsertHelpRow("The following tasks must be completed to alter a pattern in Made to Fit:", sBodyText)

                ' Ten steps in the order the user performs them; reordering these calls reorders
                ' the instructions on the page.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create the base size patterns in Pattern Design, the Fit Garments module, or one of the Pattern Libraries.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Arrange the patterns on screen as described in Help and save the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a Style Sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Create a Pattern Sheet in the Style Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter one or more client measurement charts.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Attach tags to each pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Add pattern labels, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Alter the patterns to the selected client measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Edit patterns, if necessary.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Save the final pattern set.", sBodyText)

                EndBulletListRowHTML(sBodyText)

            ' Both labels share this content, one for base patterns and one for client patterns.
            Case "Arrange Patterns", "Arrange Client Patterns"

                InsertHelpRow("Patterns first need to be carefully arranged on the screen to facilitate the Made to Fit process.  Patterns can be arranged in Pattern Design or in Style Manager when creating the pattern sheet.", sBodyText)

                ' Three long items, each a self-contained rule for placing pieces on screen; the
                ' third also covers symmetrical versus asymmetrical garments, which the two images
                ' below illustrate.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Place patterns on the screen with a vertical center line in the middle and pieces arranged to the right and left as they would be placed on the body. This will aid in putting the correct left or right tag on the pattern.  Make certain to allow enough space between the patterns to accommodate the new size.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Imagine standing in front of the computer screen and pulling the patterns directly off the monitor and onto your body.  All patterns on the left side of the screen will wrap around the left side of the body.  All patterns on the right side of the screen will wrap around the right side of the body.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For symmetrical garments, work with the left side patterns only.  Patterns can be mirrored after the Made to Fit process has been completed.  A mirror reference line is required.  Mirror lines can be designated in Pattern Design or Style Manager.  For pants, the front crotch point should be placed on the center line as shown.  For asymmetrical patterns, work with both left and right side patterns.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The note is appended after EndBulletListRowHTML so it renders as a separate row
                ' between the list and the screenshots rather than as a list item.
                InsertHelpNoteHTML("Review the Learning Cameo article on Determining Body Side.", sBodyText)

                ' The symmetrical and asymmetrical layouts are placed now, in that order, matching
                ' the order the third list item describes them.
                sImageName = sImagePath & "MTF\SymmPatterns.png"
                sCaption = "Arranging Symmetrical Patterns"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\ASymmPatterns.png"
                sCaption = "Arranging Asymmetrical Patterns"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' This image comes from the GRD folder rather than MTF and is left for the shared
                ' placement, so the article screenshot closes the topic right after the two layout
                ' images.
                sImageName = sImagePath & "GRD\ArrangeArticle.png"
                sCaption = "Determining Body Side Article"

            ' Largest text topic: two paragraphs, a thirteen-step procedure list, a separate
            ' five-item notes list, then two screenshots.
            Case "Attach Tags", "Attach Client Tags"

                InsertHelpRow("Tags identify the various points on each pattern as to their location on the body.  A tag must be attached to each construction point on each pattern prior to altering.  Once tags have been attached to the patterns, the pattern file is saved and tags do not have to be attached again.  The style can be opened and altered again using any number of Client measurement charts.", sBodyText)
                ' Second paragraph, appended after the first, covering patterns that are not
                ' altered and the Skip function.
                InsertHelpRow("Patterns that are not altered, such as plackets, pockets, etc., must be included in the style when the pattern sheet is created.  Use the Skip function to attach a No Change tag to all points on patterns that will not be altered. ", sBodyText)

                ' First list: the tagging procedure from opening the Tags Setup screen through
                ' saving and later correction.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Attach Tags from the Made to Fit screen.  The Tags Setup screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The list box will fill with style numbers matching the selected views.  Styles that have not had tags attached to all patterns in the style will appear with a red minus sign next to the style number.  Styles with all tags attached will appear with a blue plus sign next to the style number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the desired style number from the list box and press the Next button.   If you selected a style that has not had tags attached, the Attach Tags screen will appear.  If you selected a style that has all tags attached, the Change Tags screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will appear on the screen and the tags for the first pattern will now be visible.  The first construction point to tag will be circled and the object(s) connected to that construction point will be highlighted in red.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If the patterns were designated for the right or left side of the body in the Style Manager, the correct option button will be selected.   If the pattern is asymmetrical and was designated for both sides of the body in the Style Manager, choose the right or left option button to indicate to which side of the body the circled construction point belongs.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For patterns such as waistbands or pockets, the body side selection may not be relevant.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "As you proceed around the pattern, change the right and left side of the body option buttons, if needed.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the most appropriate tag for the point circled and press the Attach button.   A tag number will appear next to that point.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Proceed around the pattern until each point has a tag attached. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once all points on the selected pattern have been tagged, the Next button will be enabled. Press the Next button to tag the next pattern. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Proceed attaching tags on each pattern in the style.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button when finished. You may press the Save button at any time to save your work and exit Attach Tags.  Make certain to finish attaching tags to the current pattern prior to saving and exiting.  You can resume attaching tags at a later date by reopening the style number in Attach Tags.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you make a mistaked while tagging, you can change the tag after the patterns have been saved.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' A second list row is opened after the first is closed, so the notes render as
                ' their own block after the procedure steps instead of continuing the numbered
                ' flow.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                ' Item text carries inline span and strong markup with CSS classes such as
                ' txt-dkred. The text is inserted as given, so the colour only applies if the
                ' page's stylesheet defines those classes.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  To speed the tagging process, you can also DOUBLE CLICK on the option button for the desired tag to set the tag.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  For points that do not correspond to a specific tag listed, choose the tag for a point that is closest to the currently circled point.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  You may not use all of the tags in the list.  Use only those that apply to your particular pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span>  If the circle hits the same point more than once, you may not have trimmed lines and arcs correctly during the pattern making process.  Simply attach the same tag again and the patterns should alter correctly.", sBodyText)
                ' Two nested spans with different classes style the whole item in one colour and
                ' the Important label in another; this item also points readers to the Tags
                ' appendix topic handled at the end of this routine.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><span class=""txt-med txt-dkred""><strong>Important:</span>  On patterns with seams that are actually dart equivalents, the seams must be tagged as darts.  For example, a princess bodice with one seam from the shoulder to the waist may actually be a seam replacing two darts.  See the section on Tag Recommendations in the Appendix for examples of seams  used as dart equivalents and seams used as decorative seam lines.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' MTF2 is placed now and MTF3 is left for the shared call, so the setup screen
                ' appears before the tagging screen.
                sImageName = sImagePath & "MTF\MTF2.png"
                sCaption = "Attach Tags Setup"
                Call PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "MTF\MTF3.png"
                sCaption = "Attach Tags"

            ' Editing previously saved tags; both labels share this content.
            Case "Change Tags", "Change Client Tags"

                InsertHelpRow("Tags can be edited to improve pattern alteration after the tagged patterns have been saved. ", sBodyText)

                ' Seven steps, from reopening Attach Tags through saving the changed tags.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To edit tags on patterns that have been tagged and saved, choose Attach Tags on the Made to Fit screen.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the desired style number from the list box.  Styles that have had tags attached to all patterns in the style will appear with a blue plus sign next to the style number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Next button.  The Change Tags screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the piece to change from the list of patterns in the lower right corner.  The corresponding tag screen will appear.  Use the Zoom buttons on the side menu and zoom in on the tag to change. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click on the tag text to select it or drag a selection window around the tag.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose the new tag and press the Change button.  The tag text will change to the new number.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button when finished changing tags.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Topics with a single screenshot only assign it and never call
                ' PlaceHelpImageBelow inside the branch; the shared call after End Select places
                ' it.
                sImageName = sImagePath & "MTF\MTF4.png"
                sCaption = "Change Tags"

            ' Measurement requirements topic: one paragraph, a five-item list and one screenshot.
            Case "Measurements"

                InsertHelpRow("Made  To Fit requires two sets Of measurements - Base measurements and Client measurements.  The base and client measurement charts are compared during the alteration To change the size Of the base patterns To match the client measurements.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "It Is important that measurements are taken accurately.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Do Not add ease To the measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Mark the body As instructed In the Measuring Guide.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Alteration Of the patterns can only be As accurate As the base and client measurements.  For instructions and tips On taking and entering measurements, see the Measuring Guide.", sBodyText)

                ' The attribute here is written Class rather than class; HTML attribute names are
                ' case-insensitive, so it styles the same way as the other items.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span Class=""txt-med txt-dkred""><strong>Important:</span>  The Base measurements entered for Made to Fit MUST be the same measurements used to draft the base patterns that will be altered to the client measurements.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Single screenshot, placed by the shared call after the Select.
                sImageName = sImagePath & "MTF\MTF12.png"
                sCaption = "Measurement Chart Screen"

            ' Longest procedure topic: a fifteen-step alteration list, a five-item saving list and
            ' five screenshots, four placed in the branch and one left for the shared call.
            Case "Alter Patterns"

                InsertHelpRow("After tags have been attached and measurement charts entered, base patterns may be altered to fit client measurements.  Pattern files that have tags attached to points can be altered any number of times to fit any number of clients.", sBodyText)
                ' First list: setup choices, batch options and the Alter, Reset and Hide Tags
                ' actions, in the order they are used.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose Alter Patterns from the Made to Fit screen.  The Alter Patterns setup screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired views to display in the Styles list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style to alter and the Base measurement chart from which the base patterns where created. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more desired Client measurement charts.  To select all of the Client measurement charts in the list, check the Select All Client Measurement Charts check box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete all of the selected Client charts after the alterations are complete, check the Delete Selected Charts After Altering box.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If more than one client chart is selected, the Batch Options will become enabled.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired Batch Option:  View each alteration before saving - this option will give you the opportunity to view each alteration before saving and use the Move Point tool to make minor changes in the altered patterns;  Save each alteration without viewing - This option will alter the chosen style for each client measurement chart selected and then save the style.  You will not have the opportunity to view the alteration or make any changes to the client patterns prior to saving.  You can view each client’s file in the Pattern Viewer.  If the patterns need editing, you can open and edit client patterns from the Pattern Viewer in Pattern Design.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the desired line width for the client patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Next and the Alter Patterns Screen will appear.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Add the Pattern Labels, if desired.  Pattern labels need to be added prior to altering the pattern.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To view and/or edit the client and base measurement charts, click on the Measurements tab.  Make any desired changes to the measurements and press the corresponding Save Chart button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Alter button.  The patterns developed to fit the Base size will grow and shrink in the correct places to fit the Client measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once the patterns have been altered, use the Move Point tool under the Tools menu if minor changes are needed to true the altered pattern.  For substantial changes, save the client patterns and open them in Edit/Print Client Patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reset the patterns and alter again, press the Reset button.  You can make changes to the Client measurements prior to altering again.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To hide the display of the tags, press the Hide Tags button.  The tags are not deleted only hidden making it easier to view and edit the altered patterns prior to saving.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Second list covers saving. It is kept in its own row so the saving rules render
                ' as a separate block after the alteration steps.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If only one Client Chart was selected, press the Save button to save the patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Client patterns are saved in the Cameo Styles\Patterns\Clients folder.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If more than one client measurement chart was selected and the View alterations before saving batch option was selected, press Save to save the client patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Client button to load the style again and the next Client Measurement Chart.  Repeat the alteration process for each chart selected.  ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If more than one client measurement chart was selected and the Save alterations before viewing batch option was selected, the alteration will be completed and saved for each selected Client chart.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Four screenshots are placed in order: setup, alteration screen, measurement
                ' charts, final patterns. MTFSave1 then follows through the shared call.
                sImageName = sImagePath & "MTF\MTF5.png"
                sCaption = "Alter Patterns Setup"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\MTF6.png"
                sCaption = "Alter Patterns Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\MTF8.png"
                sCaption = "Base and Client Measurement Charts"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\MTF7.png"
                sCaption = "Final Altered Patterns"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The same image and caption also end the Saved Client Patterns topic, so both
                ' topics finish on the Clients folder screenshot.
                sImageName = sImagePath & "MTF\MTFSave1.png"
                sCaption = "Client Patterns Folder"

            ' Three aliases share this content, so the labels topic reads the same whichever list
            ' it is reached from.
            Case "Pattern Labels", "Client Pattern Labels", "Pattern Labels - Made to Fit"

                InsertHelpRow("Pattern Labels can be added to the client patterns during the alteration process.  Labels can include 10 custom lines of text and the pattern names and client names, as desired.", sBodyText)

                ' Eight items; the last is a NOTE styled inline rather than a separate note row.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Labels on the Alter Patterns screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Labels must be specified prior to altering the style.  The Labels function will be disabled once the Alter button has been pressed.  If you forget to add labels, press the Reset button to start again and enable the Labels button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter up to 10 pattern labels in the text boxes.  The first text box will contain the Style Number.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the font properties including font name, height, and rotation and choose the desired text justify setting.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select whether to include the Client Name as one of the labels and set whether to include the names of the patterns as labels.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select one or more patterns from the list box on the Labels screen to which to add the labels or check the Select All Patterns box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Apply button and the press the Done button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span> After labels have been added, you can select any of the labels and move them to a new location on the patterns.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Single screenshot, placed by the shared call.
                sImageName = sImagePath & "MTF\MTF9.png"
                sCaption = "Pattern Labels"

            ' Short topic: one paragraph and one image, the same MTFSave1 screenshot that ends
            ' Alter Patterns.
            Case "Saved Client Patterns"

                InsertHelpRow("Client patterns are saved in the Cameo Styles\Patterns\Clients folder with the MTF file extension or with the DXF file extension if you exported to a DXF file.", sBodyText)
                sImageName = sImagePath & "MTF\MTFSave1.png"
                sCaption = "Client Patterns Folder"

            ' Editing topic: one paragraph with inline strong markup, an eleven-step list and two
            ' screenshots.
            Case "Edit Client Patterns"

                'Display Edit Client Patterns Help
                InsertHelpRow("Client patterns can be edited on the Made to Fit Edit screen. <strong>Only client patterns can be edited.  Base patterns cannot be edited.</strong>", sBodyText)

                ' Steps run from opening the Edit screen through saving and returning home; the
                ' Pattern Design chapter is referenced for individual tools.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To edit client patterns, choose Edit Patterns from the Made to Fit screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the desired views.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box and press the <strong>Edit</strong> button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "On the Edit Client Patterns screen, choose the pattern to edit from the list box.  The pattern selected will be ungrouped and ready for editing.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Editing tools and zooms have been provided under the Tools and Zooms menus.  See the chapter on Pattern Design for instructions on using each editing tool.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also add style text, your company information, and company logo, if desired.  Press the Style Text button and select the desired text items.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Style Text blocks can be selected and moved to the desired location.  You can scale your company logo using the Scale tool under the Tools menu, if desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To group the Styles, choose Group Style Text from the tools menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To regroup all patterns prior to printing, press the Reset button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the edited patterns.  You can choose to save as a native Cameo file or as a standard AutoCAD DXF file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Made to Fit Home screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)
                ' MTF10 is placed in the branch and MTF11 is left for the shared call, giving
                ' setup first and then the edit screen.
                sImageName = sImagePath & "MTF\MTF10.png"
                sCaption = "Edit Client Patterns Setup"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\MTF11.png"
                sCaption = "Edit Client Patterns"

            ' Printing topic: one paragraph, an eight-step list and two screenshots in the same
            ' setup-then-screen order as the edit topic.
            Case "Print Client Patterns"

                'Display Print Client Patterns Help
                InsertHelpRow("Client patterns can be printed from the Made to Fit Print screen.", sBodyText)

                ' Several items repeat the edit topic's wording about tools and saving formats,
                ' since both screens offer those functions.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print client patterns, choose Print Patterns from the Made to Fit screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Set the desired views.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box and press the <strong>Print</strong> button.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "On the Print Client Patterns screen, you can flip, rotate, delete, and group patterns as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Editing tools and zooms have been provided under the Tools and Zooms menus.  See the chapter on Pattern Design for instructions on using each editing tool.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the edited patterns.  You can choose to save as a native Cameo file or as a standard AutoCAD DXF file.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button to print the final patterns.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Made to Fit Home screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Setup screenshot placed now; the print screen image is left for the shared call.
                sImageName = sImagePath & "MTF\MTF13.png"
                sCaption = "Print Client Patterns Setup"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\MTF14.png"
                sCaption = "Print Client Patterns"

            ' Reprint topic: two paragraphs and a note come before the list, so the warning about
            ' changed printer settings appears above the steps.
            Case "RePrint Client Patterns"

                'Display RePrint Client Patterns Help
                InsertHelpRow("Client patterns can be reprinted from the Made to Fit Print screen.", sBodyText)
                InsertHelpRow("The Cameo Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.  Reprint Patterns allows you to recall a style that has been previously printed and reprint it.  You can choose to print one or all patterns. ", sBodyText)
                ' Appended as a separate note row rather than a list item, directly after the two
                ' paragraphs.
                InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout or you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)

                ' Six steps from opening Print Patterns through the Reprint toolbar to Done.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To reprint client patterns, choose Print Patterns from the Made to Fit Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <strong>RePrint</strong> button on the toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the patterns to reprint.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <strong>This command CANNOT be undone.</strong>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Made to Fit Home screen.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' MTF15 is placed in the branch and MTF16 is left for the shared call.
                sImageName = sImagePath & "MTF\MTF15.png"
                sCaption = "Reprint on Edit/Print Made to Fit Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)


                sImageName = sImagePath & "MTF\MTF16.png"
                sCaption = "Reprint Client Patterns"

            ' Topic for opening client patterns from Pattern Design: one paragraph, three steps
            ' and two screenshots.
            Case "Pattern Design Pattern Viewer"

                'Display Open Client Patterns in Pattern Design Help
                InsertHelpRow("Client patterns can be opened and edited in Pattern Design via the Pattern Viewer.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Launch Pattern Design from the Cameo Home screen Pattern Manager.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose New Design on the Pattern Design Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Select the style from the list box, choose to open Client Patterns, and press the Open button.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' The file name suggests a viewer image, but the caption presents it as the
                ' Pattern Design File Menu; the caption string is what is shown with it.
                sImageName = sImagePath & "MTF\PatternViewer2.png"
                sCaption = "Pattern Design File Menu"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\PatternViewerMTF.png"
                sCaption = "Pattern Design Pattern Viewer"

            ' Fit model guidance that also applies to Grading: one paragraph, six items, a note
            ' and two screenshots.
            Case "Fit Models"

                InsertHelpRow("If you are going to be creating patterns to use in Made to Fit or Grading, you will first need to determine who will be your fit models.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Your fit model provides the measurements for the base measurement chart that will be used to draft the initial patterns for all of your styles.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Fitting the fit garments to your fit model is <strong>ABSOLUTELY CRITICAL</strong> to the success of the patterns you alter to fit your clients or create in your standard size ranges.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Once perfected, these body measurements and fit and design settings should then be used to create the base  patterns you will alter in Made to Fit or grade in Grading.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Your fit model can be anyone appropriate for the types of patterns you wish to create.  It can be yourself, your best friend, or a dress form.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "If you wish to create patterns in a range of more than 5 sizes, you will need at least two fit models - one in the middle of the lower size range and one in the middle of the upper size range.", sBodyText)
                ' The example lists ten sizes, more than five, so two fit models are needed. The
                ' lower half 6 to 14 has 10 in its middle and the upper half 16 to 24 has 20,
                ' which is how the text arrives at sizes 10 and 20.
                AppendBulletItemHTMLArrow(GetArrowColor, "For instance, if you are creating sizes 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, your fit models should be the size 10 and the size 20.  This will ensure that when graded or altered, the patterns do not become too distorted.</li>", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Note row appended after the list closes, before the images.
                InsertHelpNoteHTML("Review the article - Determining Your Fit Models - for additional details.", sBodyText)

                ' These paths use forward slashes and a lowercase learning folder, unlike the MTF\
                ' paths elsewhere. sImagePath is simply concatenated, so the relative part is
                ' joined to it exactly as written.
                sImageName = sImagePath & "learning/fitmodels/fitmodels.png"
                sCaption = "Fit Models"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning/fitmodels/fitgarments.png"
                sCaption = "Fit Garments"

            ' Appendix of tag diagrams with no paragraph or list rows, only the header and
            ' twenty-three images. Tags1 to Tags22 are placed in the branch in numeric order and
            ' Tags23 is left for the shared call.
            Case "Suggested Tags", "Tags"

                'Displays Tag Recommendations Appendix

                sImageName = sImagePath & "MTF\Tags1.png"
                ' Each caption names the garment or piece its diagram covers, and the caption is
                ' paired with the image assigned just before it.
                sCaption = "Bodice Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags2.png"
                sCaption = "Shirt Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags3.png"
                sCaption = "Pants Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags4.png"
                sCaption = "Skirt Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags5.png"
                sCaption = "One Piece Sleeve Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags6.png"
                sCaption = "Two Piece Sleeve Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags7.png"
                sCaption = "Jumpsuit Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags8.png"
                sCaption = "Leotard Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags9.png"
                sCaption = "Bodysuit Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags10.png"
                sCaption = "Waistband Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags11.png"
                sCaption = "Pocket Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags12.png"
                sCaption = "Collar Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags13.png"
                sCaption = "Raglan Bodice Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags14.png"
                sCaption = "Raglan Sleeve Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags15.png"
                sCaption = "Kimono Sleeve Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags16.png"
                sCaption = "Neckline Facing Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags17.png"
                sCaption = "Waistline Facing Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags18.png"
                sCaption = "Armhole Facing Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Tags19 to Tags22 pair dart-equivalent and decorative or styleline versions of
                ' yoked and princess seams, the examples the Important item in the Attach Tags
                ' topic sends readers to.
                sImageName = sImagePath & "MTF\Tags19.png"
                sCaption = "Yoked Seam/Dart Equivalent Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags20.png"
                sCaption = "Yoked Seam/Decorative Line Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags21.png"
                sCaption = "Princess Seams as Dart Equivalent Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "MTF\Tags22.png"
                sCaption = "Princess Seams as Styleline Tags"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Hood diagram, the last image, placed by the shared call after the Select.
                sImageName = sImagePath & "MTF\Tags23.png"
                sCaption = "Hood Tags"

            ' Reached for any item name that matches no label above, including an empty one.
            Case Else
                ' A centered line is appended instead of a paragraph row, still below the H1
                ' header added before the Select.
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                ' Welcome image with a deliberately empty caption, placed by the shared call
                ' below.
                sImageName = sImagePath & "CameoWelcome.png"
                sCaption = ""

        End Select

        ' The one placement shared by every branch. Each Case leaves its last image in sImageName
        ' and sCaption, and this call places it after all of that branch's text calls have run.
        ' Removing it would drop the final screenshot of every topic. Placing an image inside a
        ' Case as well would show it twice, because the fields still hold it here.
        Call PlaceHelpImageBelow(sImageName, sCaption)

    End Sub

#End Region

End Module
