' Builds the help page for one system-level topic: GetSysMgrHelpItem takes a topic label, writes a
' heading and that topic's text into the caller's body string, and picks the screenshots to show
' with it. Every content helper is handed sBodyText, which is itself a ByRef parameter, so the
' body built here returns to the caller through that argument. The module-level sImageName and
' sCaption are cleared on entry, set inside the chosen case, and read by a single
' PlaceHelpImageBelow call after the Select Case. Cases with several screenshots place all but the
' last themselves and leave the last one for that final call. Labels that match no case get a
' short prompt and a welcome image instead.
Partial Module modHelp

    ''' <summary>
    ''' Fills sBodyText for the topic named by sHelpItem and leaves sImageName and sCaption holding
    ''' the last screenshot, which is then placed. The label is used twice: first as the page
    ''' heading, exactly as passed, and then to choose the case. For example, "Customer Care"
    ''' produces a heading reading "Customer Care", while its body comes from the case shared with
    ''' "Technical Support". Any label not listed below falls through to Case Else. The method
    ''' returns nothing itself; all output goes through sBodyText and the image placement calls.
    ''' </summary>
    Friend Sub GetSysMgrHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        ' Both shared fields are reset before any case runs, so a value left by an earlier call
        ' cannot reach the final PlaceHelpImageBelow. The Textbooks case and the Case Else caption
        ' rely on this reset, because neither assigns every field that the final call reads.
        sImageName = ""
        sCaption = ""

        ' The heading is written before the Select Case, so every label, including an unknown one,
        ' gets a heading built from sHelpItem ahead of any body text.
        Call InsertHelpH1(sHelpItem, sBodyText)

        ' Each Case lists one or more labels, and several labels share one branch, so aliases such
        ' as "Help" and "Program Help" produce the same page. The first case whose list contains
        ' the label wins, and no label appears in more than one list.
        Select Case sHelpItem
            ' Home screen topic: a short introduction, then five headed bullet groups separated by
            ' dividers, covering the launch tiles and the top toolbar, with a single screenshot
            ' placed by the final call.
            Case "System Manager", "Home Screen"
                ' InsertHelpRow adds a plain paragraph row. The text, including HTML entities and
                ' inline spans, is passed through as written.
                Call InsertHelpRow("The Cameo Home screen provides links to all program functions, instruction guides, articles, videos, tutorials, technical support, and updates.", sBodyText)
                Call InsertHelpRow("To access a desired feature or function, simply click on it on the Home screen.  If you have not purchased Made to Fit, Grading, Marker Layout, or any of the Pattern Libraries, these modules will open in evaluation mode.  You will be able to view and use all of the functions in the module except that they will not print or save.", sBodyText)
                ' InsertHelpH4 writes a sub-heading, which is used here to title each bullet
                ' group.
                Call InsertHelpH4("Pattern Manager", sBodyText)
                ' Every bullet group is bracketed by CreateBulletListRowHTML and
                ' EndBulletListRowHTML. Items must be added between the two calls, and each Create
                ' must be matched by its End before the next divider, heading or row; otherwise
                ' the following content lands inside the open list. sColSpan is passed as given.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Each item gets its arrow color from GetArrowColor at the moment it is appended.
                ' The leading span with class textHelpLabel marks the item's label, and the
                ' doubled quotes are the VB escape for a literal quote character inside the HTML
                ' attribute.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Pattern Design:</span> launches the Pattern Design module for creating and editing patterns.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Made to Fit:</span> launches the Made to Fit module for altering styles to client measurements for custom fit.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Grading:</span> launches the Grading module for creating graded nests in standard sizes.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Marker Layout:</span> launches the Marker Layout mopdule to create markers, cutting guides, and determine yardage requirements.", sBodyText)

                ' Closes the Pattern Manager list before the divider, keeping the pattern used
                ' throughout this method: open list, items, close list, divider, next heading.
                Call EndBulletListRowHTML(sBodyText)
                ' InsertHelpImageDivider separates the groups. It is called only between groups,
                ' never after the last one, so the page ends on the Top Toolbar list.
                Call InsertHelpImageDivider(sBodyText)
                Call InsertHelpH4("Style Manager", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style Sheets:</span> displays the screen for creating style sheets.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style Pattern Sheets:</span> displays the screen for creating pattern sheets.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Materials Sheets:</span> displays the screen for materials and vendor records.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Specification Sheets:</span> displays the screen for creating garment specifications, sewing specifications, pattern specifications, and costing sheets.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                Call InsertHelpImageDivider(sBodyText)
                Call InsertHelpH4("Pattern Libraries", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Fit Garments:</span> launches the Fit Garments module for drafting fit garments for women, men, and children.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Women's Day Wear:</span> provides access to the Women's Daywear library.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Women's Knit Wear:</span> provides access to the Women's Knit Wear library.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Women's Body Wear:</span> provides access to the Women's Body Wear library.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Men's Wear:</span> provides access to the Men's Wear library.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Children's Wear:</span> provides access to the Children's Wear library.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                Call InsertHelpImageDivider(sBodyText)
                Call InsertHelpH4("Utilities", sBodyText)
                ' The Utilities group follows the same open, append, close order as the three
                ' groups above it.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)

                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Measurements:</span> launches the Measurements data entry module for storing client and base measurement charts used in Made to Fit, Grading, and the Pattern Libraries.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Client Information:</span> launches the Client Information module for storing client contact information.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Settings:</span> accesses the program’s settings, alerts, back up utility, garment types, seasons, company information screens, program updates, and upgrade wizard.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Activation:</span> displays the program activation screen for activating new modules and libraries and deactivating your program to move it to a new computer.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                Call InsertHelpImageDivider(sBodyText)
                ' The last group describes the toolbar. Because no divider follows it, the final
                ' list close is the last body content for this case.
                Call InsertHelpH4("Top Toolbar", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Reports:</span>  launches the Cameo Report Editor.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Folder:</span> opens the program folder C:\Cameo 7.0 where all of the program and user files reside.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Help:</span> launches the Cameo Help system.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Exit:</span> closes the program.", sBodyText)
                ' The final list must be closed here; nothing after the Select Case adds body
                ' text, so a list left open would stay unterminated in sBodyText.
                Call EndBulletListRowHTML(sBodyText)

                ' sImagePath is joined to a relative name with no separator added between them, so
                ' it has to end with a path separator for these names to resolve. The image is
                ' only recorded here and is placed by the call after the Select Case.
                sImageName = sImagePath & "HomeScreens\CameoHome.png"
                sCaption = "Cameo Home Screen"

            ' Help-center topic: three bullet groups describing the help tabs, the guide documents
            ' and the support links, followed by two notes and ten screenshots in a fixed order.
            Case "Program Help", "Help"
                ' This introductory row comes before the first list, so it appears above every
                ' group in this case.
                Call InsertHelpRow("The Help button found on most Cameo screens launches the Cameo Help scren.  On this screen, you can access the following types of help.", sBodyText)
                ' The first group lists the help screen's tabs. The second group (guides) and the
                ' third group (support) each open their own list after a divider.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Contents:</span> displays the on screen help organized by module.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Index:</span> displays the help contents organized in alphabetical order.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Learning Cameo:</span> displays a list of all Cameo written step by step projects.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Pattern Classes:</span> displays a list of beginning and advanced flat pattern classes.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Articles:</span> displays a list of informative articles and tutorials written by our support staff.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Get Fit:</span> provides all the documentation for taking measurements, drafting and printing fit garments, and getting fit help.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Style Settings:</span> displays the list of fit and design settings available in the Pattern Libraries.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Videos:</span> displays the list of videos to help you learn to use your program.  The list of videos displayed will vary in each module.", sBodyText)

                ' Closing this list before the divider keeps the tab list separate from the guide
                ' list that follows.
                Call EndBulletListRowHTML(sBodyText)
                Call InsertHelpImageDivider(sBodyText)
                ' The guide group has no H4 heading; only the divider separates it from the tab
                ' list above.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Program Help Guide:</span> opens the Cameo Help Guide in PDF format in Adobe Reader.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Settings Guide:</span> opens the Cameo Pattern Libraries and Fit Garments Design and Fit Settings Guide in PDF format in Adobe Reader.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Measuring Guide:</span> opens the Cameo Guide for taking body measurements and evaluating the fit of your garments in PDF format in Adobe Reader.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Learning Checklist:</span> opens the checklist that describes the order in which to learn the program.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Command Reference Card:</span> display the two-letter commands for the Pattern Design module in PDF format in Adobe Reader.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                Call InsertHelpImageDivider(sBodyText)
                ' The support group holds two items and is closed before the notes, so the notes
                ' render outside any list.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Support Ticket:</span> opens the form for requesting technical support to provide sufficient information for assistance.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">EULA:</span> displays the Cameo End User License Agreement.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)

                ' InsertHelpNoteHTML adds a note row after the lists. The two notes are written in
                ' call order and come after all three groups.
                Call InsertHelpNoteHTML("Check the WMP setting on the toolbar to view the videos outside of the program in Windows Media Player.", sBodyText)
                Call InsertHelpNoteHTML("Press the Print button on the toolbar to print the current lesson, class, or article.", sBodyText)


                ' Ten screenshots follow. Each one overwrites the shared fields and is placed at
                ' once, except the tenth, which is left for the final call. Count: nine
                ' PlaceHelpImageBelow calls in this case plus the one after the Select Case give
                ' ten placements, one per assignment.
                sImageName = sImagePath & "learning\intro\CameoHomeHelp.png"
                sCaption = "Cameo Home Screen"
                ' PlaceHelpImageBelow takes no body argument, so image placement is kept apart
                ' from sBodyText. The order of these calls sets the order in which the screenshots
                ' appear.
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The fields are reassigned right after each placement. The previous pair has
                ' already been handed to PlaceHelpImageBelow, so overwriting it loses nothing.
                sImageName = sImagePath & "learning\intro\HelpCenter.png"
                sCaption = "Cameo Help Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning\intro\HelpContents.png"
                sCaption = "Cameo Contents Help"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning\intro\HelpIndex.png"
                sCaption = "Cameo Index Help"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning\intro\HelpLearning.png"
                sCaption = "Learning Cameo"
                Call PlaceHelpImageBelow(sImageName, sCaption)
                ' Pattern classes screenshot. It follows the learning screenshot directly, and its
                ' order among the placements matches the tab order in the first bullet list.
                sImageName = sImagePath & "learning\intro\HelpClasses.png"
                sCaption = "Cameo Pattern Classes"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning\intro\HelpArticles.png"
                sCaption = "Cameo Articles and Tutorials"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "learning\intro\HelpGetFit.png"
                sCaption = "Cameo Get Fit Articles and Tutorials"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Videos screenshot. The "WPM" case below reuses this same file with a different
                ' caption.
                sImageName = sImagePath & "learning\intro\HelpVideos.png"
                sCaption = "Cameo Tutorial Videos"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The tenth screenshot is only assigned here. If a PlaceHelpImageBelow call were
                ' added at this point, the final call would place the same image a second time.
                sImageName = sImagePath & "learning\intro\HelpGuides.png"
                sCaption = "Cameo PDF Help Guides"

            ' Support-contact topic, which also answers to "Customer Care". It has three
            ' paragraphs, a divider, a contact list and one map screenshot that is placed by the
            ' final call.
            Case "Technical Support", "Customer Care"
                Call InsertHelpRow("As a registered user, you are entitled to technical support provided free of charge.", sBodyText)
                Call InsertHelpRow("We would greatly appreciate that you take the time to contact us before you become frustrated.  We can often solve the problem in a matter of minutes.  We are definitely here to help you!", sBodyText)
                Call InsertHelpRow("Our telephone support is available Monday through Friday from 9:00 AM to 4:30 PM Central Time USA.", sBodyText)
                ' A divider separates the introductory paragraphs from the contact list. This case
                ' uses a divider between a paragraph block and a list rather than between two
                ' lists.
                Call InsertHelpImageDivider(sBodyText)
                ' This lead-in row is written before the list opens, so it appears as a paragraph
                ' and not as a bullet.
                Call InsertHelpRow("Available support methods include:", sBodyText)
                ' The contact list has three plain items with no label spans; each is passed to
                ' the helper as literal text.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Telephone support: 555.010.0100", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "E-mail support: support@cadhelpdesk.example ", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Website: www.cadhelpdesk.example", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                ' The single screenshot for this case is recorded only after the body is complete
                ' and is placed by the shared final call.
                sImageName = sImagePath & "SysMgr\TimeZoneMap.png"
                sCaption = "Time Zone Map"

            ' Support-report topic: one explanatory paragraph and a step-by-step bullet list. The
            ' screenshot fields are set first, before any body content.
            Case "Technical Support Report", "Support Ticket"
                ' Assigning the image before the body text does not move it up the page, because
                ' nothing is placed until the call after the Select Case.
                sImageName = sImagePath & "SysMgr\SupportTicket.png"
                sCaption = "Support Ticket Screen"

                Call InsertHelpRow("A Technical Support Report Form has been provided for your convenience and to speed the support process.  Please complete the form and email to support@cadhelpdesk.example.  Technical support is often provided on weekends and evenings through email.  Using the Technical Support Report Form will ensure that we have sufficient information to provide assistance. ", sBodyText)

                ' The numbered steps of the form are written as arrow bullets in the order the
                ' user is meant to follow them.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)

                Call AppendBulletItemHTMLArrow(GetArrowColor, "To use this form, choose Program Help from the Cameo System Manager and then click on Technical Support.  Click the link to submit a technical support report and the the Technical Support Report screen will appear.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "The Registered User, Telephone, Email, and Customer ID fields will be filled in.  You can make changes to the Telephone and Email fields, if desired.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Enter the Cameo module that is generating the error message.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Enter any error messages in the Error Messages field.  You can open the Cameo Error Log by pressing the Log button.  Copy and paste the contents of the error log into the Error Messages field, if applicable.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Enter any additional comments that you wish to provide in the Comments field.", sBodyText)
                ' This item and the next describe two different ways of sending the report. They
                ' stay in the same list, one after the other.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To email this form, press the Email button.  If you have a client-based email program such as Eudora or Thunderbird, your default E-mail program should launch with the Mail To Address and the Reply Address set.  The error information, comments, and Customer ID should appear in the body of the message.  Send the E-mail to support@cadhelpdesk.example.  ", sBodyText)

                Call AppendBulletItemHTMLArrow(GetArrowColor, "If you use web-based email such as yahoo.com, gmail.com, or hotmail.com, you will need to save the report to a Notepad .txt file.  To create a Notepad file that can be emailed or faxed, press the Export button.  Attach the text file to an email or copy and paste the contents directly into the body of an email and send to support@cadhelpdesk.example.", sBodyText)
                ' This close ends the case's body. The screenshot chosen at the top of the case is
                ' placed afterward by the shared call.
                Call EndBulletListRowHTML(sBodyText)

            ' Activation topic, reached through four labels that all share this branch: one
            ' paragraph, a list of steps ending with a warning item, and three screenshots.
            Case "Product Activation", "Activating New Modules", "Moving to New Computer", "Return for Refund"
                ' A single overview paragraph precedes the steps for all three tasks, activating,
                ' moving and returning.
                Call InsertHelpRow("The Product Activation screen provides access to all product activation functions including activating new modules and libraries, moving your program to a new computer, and generating an RMA # to return your program for a refund if you are within the guarantee time period.", sBodyText)

                ' The steps for activating, moving and returning are all items in one list, not
                ' separate groups.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Launch Cameo, click on Activation on the left side of the Home screen.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To activate new modules or libraries, enter your Product Key and press Activate.  If your computer is not connected to the internet, you will need to follow the on-screen instructions for activating manually via telephone or email.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To move Cameo to a new computer, click on the Move to New Computer tab. Enter your Product Key and press the Lock button.  Install the program on your new computer and use the Product Key to activate it.  ", sBodyText)

                Call AppendBulletItemHTMLArrow(GetArrowColor, "If you are returning the product for a refund, follow the instructions that will appear upon pressing the RMA # button.  You must generate the RMA # within the guarantee time period.  NO refund will be given without an RMA #.", sBodyText)
                ' This warning is appended as an ordinary list item whose text carries its own
                ' inline markup for emphasis, so it stays inside the same list.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </span> Once you have locked your program, it cannot be unlocked on the same computer without reinstalling.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                ' Three screenshots, one per task: the first two are placed in this case and the
                ' third is left for the final call.
                sImageName = sImagePath & "SysMgr\Activation1.png"
                sCaption = "Activating New Modules"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\Activation2.png"
                sCaption = "Moving Your Program to a New Computer"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Only assigned here. It becomes the third placement when the Select Case ends.
                sImageName = sImagePath & "SysMgr\Activation3.png"
                sCaption = "Return Your Program"

            ' Settings topic under two labels. The screenshot is set first, then two paragraphs
            ' and a six-item list describing the settings screen.
            Case "System Settings", "System Tools"
                ' The image is assigned ahead of the text, but it still appears after the body,
                ' because placement waits for the final call.
                sImageName = sImagePath & "SysMgr\SMSettings.png"
                sCaption = "System Settings"
                Call InsertHelpRow("Settings provides access to global system settings, the back up utility, company information, garment types, seasons settings, program updates, and the upgrade wizard.  Choose Settings on the left side of the Cameo Home screen.", sBodyText)
                Call InsertHelpRow("The following settings can be made for the Cameo program on the System Settings screen.  Please note that these settings can be changed at any time.", sBodyText)
                ' All six setting descriptions sit in one list. Two of them share the label
                ' "Settings:" and are told apart only by their quoted option names.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Display Units:</span> sets the default unit of measure for the program.  Units can be set to either inches or centimeters.   NOTE:  This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding and measuring differences when using centimeters.  These differences will not affect the fit of the patterns.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Body Type:</span> Cameo requires you to select a Body Type for the various applications to function properly.  The Body Types are Women, Men, and Children. Although any Body Type may be chosen at any time while using the program, the Body Type chosen here will be the default item highlighted in future lists.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Program Skin:</span> select the desired program skin from the drop down box.", sBodyText)
                ' Inside the VB string, doubled quotes become literal quote marks around the
                ' option name in the rendered text.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Settings:</span> ""Always run in touch screen mode"".  When enabled, Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional buttons will be available for devices with touch screens.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Settings:</span> ""Always include optional data on charts and summaries"".  When checked, any optional data entered and saved on the measurements chart screen will appear when printing the measurement chart and the style sumamries.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Print Settings:</span> determines the settings used for printing patterns  See the section on Printing for further details of on each setting.", sBodyText)

                ' The list closes the body for this case. No divider or note follows.
                Call EndBulletListRowHTML(sBodyText)


            ' Updates topic: one screenshot assigned first and a single paragraph, with no list.
            Case "Program Updates", "Updates"
                sImageName = sImagePath & "SysMgr\SMUpdates.png"
                sCaption = "Program Updates"

                ' This single row is the only body content. The screenshot assigned above is
                ' placed after it by the final call.
                Call InsertHelpRow("Cameo automatically checks for new updates if you have an internet connection.  If it detects a new update, you will be prompted to download and install the update.  If you choose to install the update later, you can access the update by launching the program and choosing System Tools from the Home screen.  Click on the Updates tab.", sBodyText)

            ' Alerts topic: two paragraphs, then one screenshot for the final call.
            Case "Program Alerts", "Alerts"
                Call InsertHelpRow("Program alerts are useful messages and reminders that you can choose to display. Check the On/Off box next to each desired alert.", sBodyText)
                ' Two separate InsertHelpRow calls produce two paragraphs rather than one joined
                ' paragraph.
                Call InsertHelpRow("Check the Back Up Files and Databases check box if you want to be reminded to back up databases and files.  The reminder will be displayed every tenth time the program is launched.", sBodyText)


                ' The screenshot is assigned after the text here, the reverse of the cases above.
                ' The rendered order is the same either way.
                sImageName = sImagePath & "SysMgr\SMAlerts.png"
                sCaption = "Program Alerts"

            ' Backup and restore topic, reached only by its exact label: one paragraph, a
            ' four-step list and six screenshots.
            Case "Back Up Files"
                Call InsertHelpRow("The program automatically backs up the databases and folders that house your measurement charts, settings, and pattern files each time you exit the program.", sBodyText)
                ' The four items are the steps for locating and restoring the backups. The
                ' screenshots below follow the same sequence.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To access the back up folder, click the <span class=""txt-dkbluebold"">FOLDER</span> button on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\Cameo</span> folder will open BEHIND the program folders window.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To restore the back up files, open Windows File Manager or Computer and browse to the <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\Cameo</span> folder.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Copy and paste the Databases, Patterns, and Styles folders into the Cameo folder making certain to replace the existing folders and files.", sBodyText)

                Call EndBulletListRowHTML(sBodyText)

                ' Six screenshots, from the home-screen folder button through to replacing the
                ' files: five are placed here and the sixth is left for the final call.
                sImageName = sImagePath & "HomeScreens\HomeFolder.png"
                sCaption = "Folder on Home Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\Folder.png"
                sCaption = "Cameo Program Folder"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\FoldersBackup.png"
                sCaption = "Cameo Back Up Folders"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\restore1.png"
                sCaption = "Copy Files from Back Up Location"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\restore2.png"
                sCaption = "Paste Files to Program Folder"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The sixth and last screenshot is only assigned. The call after the Select Case
                ' places it, making six placements in all.
                sImageName = sImagePath & "SysMgr\restore3.png"
                sCaption = "Replace Existing Files"

            ' File-format topic: a list of formats per module, a note, a second-level heading with
            ' a list defining the format codes, and two screenshots.
            Case "File Formats"
                Call InsertHelpRow("The following file formats are supported in Cameo:", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Each item pairs a module label span with the extensions it handles, written as
                ' plain comma-separated text.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Pattern Design:</span> PAT, DXF, TDR, PDF, and PNG", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Grading:</span> GRD, PDF, and DXF", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Made to Fit:</span> MTF, PDF, and DXF", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Marker Layout:</span> LYT, PDF, and DXF", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Line for Line:</span> TDR, PNG, DXF, and PDF", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Fit Garments and Libraries Patterns:</span> PAT and PDF", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
                ' The note comes between the two lists. Its body contains a label span just like
                ' the list items do.
                Call InsertHelpNoteHTML("PDF files can be created for pattern files created in Pattern Design, Grading, Made to Fit, Marker Layout, Fit Garments and the Pattern Libraries by PRINTING the patterns to a PDF file.  See the article <span class=""textHelpLabel"">Printing to PDF</span> on the Help screen Artricles tab.", sBodyText)

                ' InsertHelpH2 is used only in this case. It gives the format-code list a larger
                ' heading than the H4 headings used elsewhere in this method.
                Call InsertHelpH2("Pattern Formats", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">PAT</span> - Cameo native Pattern Design format", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">DXF</span> - standard AutoCAD format for pattern files and cut files", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">MTF</span> - native Cameo client patterns format", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">GRD</span> - native Cameo graded nests format", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">LYT</span> - native Cameo Marker Layout format", sBodyText)
                Call EndBulletListRowHTML(sBodyText)

                ' Two screenshots: the first is placed here, and the second is left for the final
                ' call.
                sImageName = sImagePath & "sysmgr\FileFormatsPDS.png"
                sCaption = "Cameo Pattern Design File Formats"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' The second screenshot is assigned only, so the shared final call places it after
                ' the first.
                sImageName = sImagePath & "sysmgr\FileFormatsGRD.png"
                sCaption = "Cameo Graded File Formats"

            ' Company information topic: one paragraph and one screenshot placed by the final
            ' call.
            Case "Company Info"
                Call InsertHelpRow("Enter the address and telephone information for your company in the boxes provided.  A logo and watermark may be added by clicking on the Open buttons.  Browse to the directory where the files are located.  You may open a PNG, BMP, or JPG file for your logo and watermark.  The logo file should be 400 x 100 pixels and the watermark file should be 50 x 50 pixels.  This information will appear in all reports generated by the program.", sBodyText)
                sImageName = sImagePath & "SysMgr\SMCompany.png"
                sCaption = "Company Information"

            ' Garment types topic, with the same single-paragraph, single-screenshot shape as the
            ' company and seasons cases.
            Case "Garment Types"
                Call InsertHelpRow("Set the body type to Women, Men, or Children.  The list on the right will appear in the Style Manager drop-down boxes where garment type choices are made.  Delete any garment types that you do not produce.  You may add other garment types as needed.  Garment types for Made to Fit and Measurement Grading are preset and cannot be changed.", sBodyText)
                sImageName = sImagePath & "SysMgr\SMGarments.png"
                sCaption = "Garment Types"

            ' Seasons topic: one paragraph, then a screenshot left for the final call.
            Case "Seasons"
                Call InsertHelpRow("The list on the right will appear in Style Manager drop-down boxes where season choices are made.  You can also select to view or manipulate styles by season in other modules.  Delete any seasons that you or your company do not have.  You may add other seasons as needed.", sBodyText)
                sImageName = sImagePath & "SysMgr\SMSeasons.png"
                sCaption = "Seasons"

            ' Client records topic under two labels: an introductory paragraph, a note, an
            ' eleven-item list of actions and one screenshot.
            Case "Client Information", "Clients"
                Call InsertHelpRow("Client Info provides a screen for entering customer information such as name, address, and telephone.  To enter customer information, press Clients on the toolbar. ", sBodyText)

                ' This note is written before the list, unlike the notes in other cases that
                ' follow their lists. The leading and trailing spaces in the string are passed
                ' through unchanged.
                Call InsertHelpNoteHTML(" Client information is in no way connected to the Measurement Chart information. ", sBodyText)
                ' Each action item names its button in a label span. The items follow the order of
                ' the record workflow, from New to Done.
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">New</span> button to clear the screen and enter a new record.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To add a new client record, enter the client information and press the <span class=""textHelpLabel"">Save</span> button.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To open an existing client record, select the name from the list box and press the <span class=""textHelpLabel"">Open</span> button. ", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To delete a client record, select the name from the list box and press the <span class=""textHelpLabel"">Delete</span> button.  This command CANNOT be undone.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To print a client record, load the record and press <span class=""textHelpLabel"">Print</span> on the toolbar.  The selected record will open the Print Preview screen.  Choose Print to print the document.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "You can also save client records to a file in the PDF format by clicking on <span class=""textHelpLabel"">Report</span> on the toolbar. The Report Editor will open.  You can edit the document using the Report Editor's built in functions.  Save the report to the desired format.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To save a photo with the client record, press the Open button below the Client Photo window.  Browse to the location of the desired image and press the Open button on the Open File dialog box.  Press the Save button to save the record.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To clear the photo, press the Clear button below the Client Photo window.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "You can also designate a client record as active or inactive by checking or unchecking the <span class=""textHelpLabel"">Client Is Active</span> box.  Marking a record as inactive will not delete it.  It will only hide the display of the chart when the Show All Clients box is unchecked.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Choose to display all records or only active records by checking or unchecking the <span class=""textHelpLabel"">Show All Clients</span> box.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Done</span> button to return to the Measurement Charts screen.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)


                ' The only screenshot for this case, placed by the shared call after the Select
                ' Case.
                sImageName = sImagePath & "SysMgr\SMClients.png"
                sCaption = "Client Information Screen"

            ' Folder-layout topic: a warning paragraph, a list of the installed folders, a backup
            ' paragraph and three screenshots.
            Case "File Management"
                Call InsertHelpRow("During the Cameo installation process, the following folders (directories) will be created.  DO NOT delete these folders.  Cameo will not function properly if these folders are deleted. ", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Each folder item is plain text with no label span, so these bullets render
                ' without the textHelpLabel styling used in most other lists.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Charts - measurement chart reports and  chart photos.  Measurement charts are stored in the CameoStyles.sdf file and cannot be accessed directly.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Contents - reprints and toolbar layouts.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Databases - all backup .sdf database files.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Drawings - technical drawings for pattern libraries.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Examples - Cameo tutorial project file.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Help - on-screen help and PDF formatted files.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Movies - movie tutorials.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Patterns - patterns and symbols you create with Cameo.  All files saved from the pattern libraries will be automatically saved in the Patterns folder corresponding to the body type and selected garment type.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Patterns\Backup - back up pattern files from Pattern Design.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Images - drawings and illustrations used in the Cameo reports.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Layouts - saved layout files.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Patterns - base patterns, tagged and ruled patterns, and client and graded patterns.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Styles/Reports - client reports, material reports, rule tables, garment specifications, sewing specifications, costing reports, style reports, pattern library summaries and vendor reports.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "TechDrawings - technical drawings created in Line for Line.", sBodyText)

                Call EndBulletListRowHTML(sBodyText)
                ' This paragraph is written after the list closes, so it renders as an ordinary
                ' row below the folder list and not as a list item.
                Call InsertHelpRow("We highly recommend that you back up all Cameo  user-created files on a regular basis.  Cameo user-created files are stored in three folders - Databases, Styles, and Patterns.  Backing up the files in these three folders will prevent loss of work due to computer crashes.  You can also share  pattern files, markers, images, and reports with others in your company or transfer your entire Cameo user-created files to another computer by saving the contents of these three folders and copying them to the Cameo folder on the new computer.  See Back Up Files.", sBodyText)

                ' Three folder screenshots: two are placed here and the third is assigned last for
                ' the final call.
                sImageName = sImagePath & "SysMgr\FoldersProgram.png"
                sCaption = "Cameo Program Folder"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "SysMgr\FoldersPatterns.png"
                sCaption = "Cameo Patterns Folder"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' Only assigned; the shared call places it as the third folder image.
                sImageName = sImagePath & "SysMgr\FoldersStyles.png"
                sCaption = "Cameo Styles Folder"


            ' Reading-list topic under three labels: two titled lists built with InsertHelpRow
            ' headings. The case assigns no image, so the final call receives the values cleared
            ' at the start of the method.
            Case "Textbooks", "Patternmaking Textbooks", "Grading Textbooks"
                ' This title is written with InsertHelpRow, not with a heading helper, so it
                ' renders as a paragraph row above the list.
                Call InsertHelpRow("Recommended Patternmaking Texts", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Christman, L. (2016) Digital Flat Pattern: The Apparel Designer's Handbook. Wild Ginger Software, Inc. Auburn, AL", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Armstrong, H. (2000). Patternmaking for Fashion Design, 3rd Edition. Upper Saddle River, NJ: Prentice Hall.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Handford, J. (1984) Professional Patternmaking for Designers: Womens Wear and Mens Casual Wear. Redondo Beach, CA: Plycon Press.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hollen, N. and Kundel, C. (1993)  Patternmaking by the Flat Pattern Method. 7th Edition. New York: Macmillan Publishing Co.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Roberts, E. and Onishenko, G.(1985) Fundamentals of Men's Fashion Design: A Guide to Casual Clothes. 2nd Edition. New York: Fairchild Publications.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Kawashima, M.(1980). Fundamenals of Men's Fashion Design: A Guide to Tailored Clothes. 1st Edition. New York: Fairchild Publications.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Jaffe, H. and Rosa, R. (1990). Childrenswear Design. 2nd Edition.  New York: Fairchild Publications.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Aldrich, W.  (1997). Metric Pattern Cutting for Menswear.  3rd Edition.  Oxford, England:  Blackwell Science.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Arendse, M. (2000). Couture Bridalwear: Pattern Layout and Design.  Washington, D.C.: Brassey, Inc.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)

                ' The second titled list repeats the same pattern: a row title, then its own open,
                ' items and close, with no divider between the two lists.
                Call InsertHelpRow("Recommended Grading Texts", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Handford, J. (1980). Professional Pattern Grading for Women's Men's and Children's Apparel.  Redondo Beach, CA: Plycon Press.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Price, J. and Zamkoff, B. (1996).Grading Techniques for Fashion Design.  New York: Fairchild Publications.", sBodyText)
                Call EndBulletListRowHTML(sBodyText)

            ' Reference-card topic: two paragraphs and one screenshot.
            Case "Reference Card"
                Call InsertHelpRow("The Command Reference Card provides a list of all command found in Pattern Design, Line for Line, and other modules and libraries.  It lists each two-letter shortcut for the commands.", sBodyText)
                Call InsertHelpRow("To view and print the Cameo Command Reference Card, click on PDF Guides on the Help Center toolbar.", sBodyText)
                ' This is the same screenshot as the last one in the help-center case; the path
                ' differs only in letter case.
                sImageName = sImagePath & "learning\intro\helpguides.png"

                ' The caption is the incoming label itself, so this case displays "Reference Card"
                ' under the image, the only caption in this method taken from sHelpItem.
                sCaption = sHelpItem
            ' Upgrade topic: two paragraphs, an ordered list of steps with two emphasized items,
            ' and two screenshots.
            Case "Upgrade Wizard"
                Call InsertHelpRow("The Cameo Upgrade Wizard converts databases, patterns, and styles from Cameo v6 or Cameo v7 to Cameo v8.", sBodyText)
                Call InsertHelpRow("We highly recommend you complete the steps in the order listed below to ensure that your data is upgraded correctly.", sBodyText)
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Download and install the final update for your previous version.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back up the Cameo v6 and Cameo v7 Databases, Patterns, and Styles folders as instructed in the their Help Guides.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Run the Cameo v8 Upgrade Wizard BEFORE adding new styles to Cameo v8.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "To run the Cameo Upgrade Wizard, launch Cameo v8 and choose Settings on the left side of the Home screen.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Click on the Upgrade Wizard tab on the Settings screen.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Click on the Launch Upgrade Wizard button.", sBodyText)
                ' The emphasized steps are list items whose whole text is wrapped in a label span,
                ' which sets them apart from the plain steps around them.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Be certain Cameo v8 is closed prior to running the Cameo Upgrade Wizard.</span>", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Browse to select the location of the Cameo v6 or Cameo v7 program, if different from C:\Cameo 6.0.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired items and press the Upgrade button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "After running the Upgrade Wizard, launch Cameo v8 and review style sheets, pattern sheets, materials, clients, measurement charts, grade rule tables, layouts and markers BEFORE adding new items to Cameo v8.", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in Cameo v8.</span>", sBodyText)

                Call EndBulletListRowHTML(sBodyText)
                ' Two screenshots: the settings-tab view is placed here, and the wizard view is
                ' left for the final call.
                sImageName = sImagePath & "SysMgr\SMUpgrade1.png"
                sCaption = "Upgrade Wizard on Setting Screen"
                Call PlaceHelpImageBelow(sImageName, sCaption)

                ' This assignment is the last in the case, so the final PlaceHelpImageBelow shows
                ' the wizard screenshot second.
                sImageName = sImagePath & "SysMgr\SMUpgrade2.png"
                sCaption = "Upgrade Wizard"
            ' Video-setting topic: two short paragraphs, then the videos screenshot from the
            ' help-center case under a different caption.
            Case "WPM"
                Call InsertHelpRow("When selected, the WPM setting on the Cameo Help screen launches the Cameo tutorial videos in Windows Media Player.  ", sBodyText)
                Call InsertHelpRow("This setting allows you to view the tutorial videos outside of the program.", sBodyText)
                ' Reuses an image already shown elsewhere. Only the caption tells the two uses
                ' apart.
                sImageName = sImagePath & "learning\intro\HelpVideos.png"
                sCaption = "View Videos in Windows Media Player"

            ' Any label not listed above ends up here, including labels that differ from a listed
            ' one in spelling or spacing.
            Case Else

                ' InsertCenteredLineHTML writes a single centered prompt, which follows the
                ' heading already written from the unmatched label.
                Call InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)

                ' A welcome image is chosen with an explicitly empty caption, so the placement
                ' below gets an image with no caption text.
                sImageName = sImagePath & "CameoWelcome.png"
                sCaption = ""
        End Select


        ' This is the one placement every branch reaches. It shows whichever image the chosen case
        ' assigned last; cases with several screenshots have already placed the earlier ones
        ' themselves. For the Textbooks labels it receives the values reset at the start of the
        ' method.
        Call PlaceHelpImageBelow(sImageName, sCaption)

    End Sub

End Module
