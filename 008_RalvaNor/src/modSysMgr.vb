''' <summary>
''' Builds the System Manager chapter of the help content as HTML text by appending headings,
''' paragraphs, arrow bullet lists, notes and captioned screenshots to a string the caller supplies.
''' Each sub takes sBodyText ByRef and passes that same string to every helper call, so the order of
''' the calls is the order in which the content appears. The module fields sImageName and sCaption
''' are shared scratch values that the subs overwrite before placing an image, and sImagePath fixes
''' the root folder that every screenshot path is built from. The global gbPrintDoc turns on extra
''' print-only output: the chapter heading and a closing divider after each sub's last image.
''' </summary>
Module modSysMgr

    ''' <summary>
    ''' This is concatenated once, when the module's shared fields are initialized, so it keeps the
    ''' value gsSystemPath had at that moment; later changes to gsSystemPath do not alter it. The
    ''' trailing backslash lets each sub append a relative path directly. For example, gsSystemPath
    ''' &amp; "\Help\Images\" &amp; "SysMgr\SMAlerts.png" ends in \Help\Images\SysMgr\SMAlerts.png,
    ''' and the call site adds no separator.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' These are shared module fields, not locals, so a value set by an earlier call or sub stays
    ''' until something overwrites it. Any new image block must set the image name, and the caption
    ''' if it uses sCaption, before calling PlaceArticleImageBelow; otherwise it picks up the
    ''' previous value.
    ''' </summary>
    Private sImageName, sCaption As String
    ''' <summary>
    ''' This column span is passed as a string to every CreateBulletListRowHTML call in this module,
    ''' so all bullet lists here share one span; editing it changes every list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Emits the Home screen section: intro rows, then five labelled groups, then the Home screen
    ''' screenshot. Each group is a bold label row followed by an arrow bullet list and a divider.
    ''' This is the only sub here that writes the chapter H1, and only in print mode. When the
    ''' printed chapter is assembled in one string, this sub therefore has to run before the
    ''' module's other subs if the heading is to lead the chapter.
    ''' </summary>
    Friend Sub CameoHomeScreen(ByRef sBodyText As String)

        ' The chapter heading is print-only; the on-screen page starts directly at the H2 below.
        If gbPrintDoc Then InsertHelpH1("Chapter 2: System Manager", sBodyText)
        InsertHelpH2("Cameo Home Screen", sBodyText)
        ' Plain paragraph rows carry no span markup. InsertHelpRow is also used below for the bold
        ' group labels, which differ only in the HTML text passed in.
        InsertHelpRow("The Cameo Home screen provides links to all program functions, instruction guides, articles, videos, tutorials, technical support, and updates.", sBodyText)
        InsertHelpRow("To access a desired feature or function, simply click on it on the Home screen.  If you have not purchased Made to Fit, Grading, Marker Layout, or any of the Pattern Libraries, these modules will open in evaluation mode.  You will be able to view and use all of the functions in the module except that they will not print or save.", sBodyText)
        ' In VB a doubled quote inside a string literal yields one quote character, so this emits
        ' class="txt-med txt-dkgray" in the HTML; every group label and bullet label in this sub
        ' uses the same markup.
        InsertHelpRow("<span class=""txt-med txt-dkgray""><strong>Pattern Manager</strong></span>", sBodyText)
        ' This opens a bullet list row; the AppendBulletItemHTMLArrow calls that follow belong to
        ' it until EndBulletListRowHTML closes it. Keep each Create paired with an End, and keep
        ' the items between them.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for every bullet rather than once per list, so each item
        ' gets whatever it returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Pattern Design:</strong></span> launches the Pattern Design module for creating and editing patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Made to Fit:</strong></span> launches the Made to Fit module for altering styles to client measurements for custom fit.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Grading:</strong></span> launches the Grading module for creating graded nests in standard sizes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Marker Layout:</strong></span> launches the Marker Layout mopdule to create markers, cutting guides, and determine yardage requirements.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The divider separates this group from the next label row. These mid-section dividers are
        ' written in both print and screen mode.
        InsertHelpImageDivider(sBodyText)
        ' Every group repeats the same three steps: label row, bullet list, divider. The last
        ' group ends without a divider and is followed by the screenshot, so a new group added at
        ' the end needs its own divider before the image placement.
        InsertHelpRow("<span class=""txt-med txt-dkgray""><strong>Style Manager</strong></span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Style Sheets:</strong></span> displays the screen for creating style sheets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Style Pattern Sheets:</strong></span> displays the screen for creating pattern sheets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Materials Sheets:</strong></span> displays the screen for materials and vendor records.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Specification Sheets:</strong></span> displays the screen for creating garment specifications, sewing specifications, pattern specifications, and costing sheets.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("<span class=""txt-med txt-dkgray""><strong>Pattern Libraries</strong></span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Fit Garments:</strong></span> launches the Fit Garments module for drafting fit garments for women, men, and children.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Women's Day Wear:</strong></span> launches the Women's Daywear library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Women's Knit Wear:</strong></span> launches the Women's Knit Wear library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Women's Body Wear:</strong></span> launches the Women's Body Wear library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Men's Wear:</strong></span> launches the Men's Wear library.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Children's Wear:</strong></span> launches the Children's Wear library.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("<span class=""txt-med txt-dkgray""><strong>Utilities</strong></span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Measurements:</strong></span> launches the Measurements data entry module for storing client and base measurement charts used in Made to Fit, Grading, and the Pattern Libraries.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Client Information:</strong></span> launches the Client Information module for storing client contact information.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Settings:</strong></span> accesses the program’s settings, alerts, back up utility, garment types, seasons, company information screens, program updates, and upgrade wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Activation:</strong></span> displays the program activation screen for activating new modules and libraries and deactivating your program to move it to a new computer.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        InsertHelpRow("<span class=""txt-med txt-dkgray""><strong>Top Toolbar</strong></span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>About:</strong></span>  displays the Cameo v8 About box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Reports:</strong></span>  launches the Cameo Report Editor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Folder:</strong></span> opens the program folder C:\Cameo 7.0 where all of the program and user files reside.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Help:</strong></span> launches the Cameo Help system.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Exit:</strong></span> closes the program.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Only sImageName is set here; the caption is passed as a literal, so sCaption keeps
        ' whatever value an earlier call left in it.
        sImageName = sImagePath & "HomeScreens\CameoHome.png"
        ' Unlike the other helpers, PlaceArticleImageBelow takes sBodyText as its first argument,
        ' followed by the image path and the caption.
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Home Screen")
        ' In print mode the section ends with a divider, so the next section appended to the same
        ' text starts visibly apart; on screen the page ends on the image.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Emits the Program Settings section: an H2, one intro row, a single arrow list describing
    ''' each settings group, a note about units and the settings screenshot. It writes no H1 even in
    ''' print mode, so it sits under whatever heading was appended before it.
    ''' </summary>
    Friend Sub ProgramSettings(ByRef sBodyText As String)

        InsertHelpH2("Program Settings", sBodyText)
        InsertHelpRow("The items defined in Program Settings will be used to create selection options in all areas of the program.  To set or change these system defaults, choose Settings on the System Manager Home screen.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each item starts with a bold term, a dash and then its description. This label style
        ' differs from the span-wrapped labels in CameoHomeScreen.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Display Units</strong> - sets the default unit of measure for the program.  Units can be set to either inches or centimeters.   ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Body Type</strong> - Cameo requires you to select a Body Type for the various applications to function properly.  The Body Types are Women, Men, and Children. Although any Body Type may be chosen at any time while using the program, the Body Type chosen here will be the default item highlighted in future lists.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Program Skin</strong> - select the desired program skin from the drop down box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Print Settings</strong> - The system-wide Cameo print settings include:  line width, printing all to black, and suppressing print marks and page numbering.  When printing to a plotter, you may not need the standard registration marks and page numbering printed on each page.  Registration marks can be turned off by checking the box here.  See the section on Printing for further details of each setting.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Settings</strong> - Settings include Always run in touch screen mode.  When enabled, Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional buttons will be available for devices with touch screens.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>Report Settings</strong> - include Font, Font Size, and Font Color for the various sections of the reports.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The note is appended after EndBulletListRowHTML, outside the list row, so it follows the
        ' list instead of forming another bullet.
        InsertHelpNoteHTML("This program uses inches internally to calculate and draft patterns.  Use of centimeters is for display purposes only.  There will be some rounding And measuring differences when using centimeters.  These differences will Not affect the fit of the patterns.", sBodyText)
        sImageName = sImagePath & "sysmgr\smsettings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Program Settings")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Emits the System Functions section: an H2, then five H3 subsections (Alerts, Company
    ''' Information, Garment Types, Seasons and Upgrade Wizard). Each subsection is built from text
    ''' rows, an optional list, one or two screenshots and dividers. Every subsection sets
    ''' sImageName and sCaption together before placing its image, so none of them depends on values
    ''' left by another sub.
    ''' </summary>
    Friend Sub GuideSystemSettings(ByRef sBodyText As String)

        InsertHelpH2("System Functions", sBodyText)

        InsertHelpH3("Alerts", sBodyText)
        InsertHelpRow("Program alerts are useful messages and reminders that you can choose to display. Check the On/Off box next to each desired alert.", sBodyText)
        InsertHelpRow("Check the Back Up Files and Databases check box if you want to be reminded to back up databases and files.  The reminder will be displayed every tenth time the program is launched.", sBodyText)
        sImageName = sImagePath & "SysMgr\SMAlerts.png"
        ' The caption goes through the shared field and is then passed as an argument on the next
        ' line, the same way in each subsection of this sub.
        sCaption = "Program Alerts"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        ' This divider is unconditional. Only the divider after each sub's final image is gated on
        ' gbPrintDoc, so the inner subsections are always separated.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Company Information", sBodyText)
        InsertHelpRow("Enter the address and telephone information for your company in the boxes provided.  A logo and watermark may be added by clicking on the Open buttons.  Browse to the directory where the files are located.  You may open a PNG, BMP, or JPG file for your logo and watermark.  The logo file should be 400 x 100 pixels and the watermark file should be 50 x 50 pixels.  This information will appear in all reports generated by the program.", sBodyText)
        sImageName = sImagePath & "SysMgr\SMCompany.png"
        sCaption = "Company Information"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Garment Types", sBodyText)
        InsertHelpRow("Set the body type to Women, Men, or Children.  The list on the right will appear in the Style Manager drop-down boxes where garment type choices are made.  Delete any garment types that you do not produce.  You may add other garment types as needed.  Garment types for Made to Fit and Measurement Grading are preset and cannot be changed.", sBodyText)
        sImageName = sImagePath & "SysMgr\SMGarments.png"
        sCaption = "Garment Types"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Seasons", sBodyText)
        InsertHelpRow("The list on the right will appear in Style Manager drop-down boxes where season choices are made.  You can also select to view or manipulate styles by season in other modules.  Delete any seasons that you or your company do not have.  You may add other seasons as needed.", sBodyText)
        sImageName = sImagePath & "SysMgr\SMSeasons.png"
        sCaption = "Seasons"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Upgrade Wizard", sBodyText)
        InsertHelpRow("The Cameo Upgrade Wizard converts databases, patterns, and styles from Cameo v6 or Cameo v7 to Cameo v8.", sBodyText)
        InsertHelpRow("We highly recommend you complete the steps in the order listed below to ensure that your data is upgraded correctly.", sBodyText)
        ' The bullets are listed in the order of the upgrade procedure that the text tells the
        ' user to follow, so a new step must be inserted at its place in the sequence rather than
        ' appended.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Download and install the final update for your previous version.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Back up the Cameo v6 and Cameo v7 Databases, Patterns, and Styles folders as instructed in the their Help Guides.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Run the Cameo v8 Upgrade Wizard BEFORE adding new styles to Cameo v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To run the Cameo Upgrade Wizard, launch Cameo v8 and choose Settings on the left side of the Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Upgrade Wizard tab on the Settings screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Click on the Launch Upgrade Wizard button.", sBodyText)
        ' Here textHelpLabel wraps the whole instruction, not just a button name as in other
        ' items, so the entire line takes that style.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Be certain Cameo v8 is closed prior to running the Cameo Upgrade Wizard.</span>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to select the location of the Cameo v6 or Cameo v7 program, if different from C:\Cameo 6.0.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired items and press the Upgrade button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "After running the Upgrade Wizard, launch Cameo v8 and review style sheets, pattern sheets, materials, clients, measurement charts, grade rule tables, layouts and markers BEFORE adding new items to Cameo v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""textHelpLabel"">Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in Cameo v8.</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' This subsection places two screenshots. The divider between them is unconditional, while
        ' the one after the second is print-only because that image is the sub's last.
        sImageName = sImagePath & "SysMgr\SMUpgrade1.png"
        sCaption = "Upgrade Wizard on Setting Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "SysMgr\SMUpgrade2.png"
        sCaption = "Upgrade Wizard"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Emits the Measurement Charts, Client Information and Report Editor subsections. It starts at
    ''' H3 and writes no H2 of its own, so its subsections nest under whatever H2 was appended
    ''' before it.
    ''' </summary>
    Friend Sub GuideSystemManager(ByRef sBodyText As String)

        InsertHelpH3("Measurement Charts", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Items mix plain text with button names wrapped in textHelpLabel spans, and one
        ' textRedBold emphasis follows; the class names are written into the HTML exactly as
        ' given.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To enter a new measurement chart, press <span class=""textHelpLabel"">New</span> on the top menu.  Enter the first and last name for the chart.  Enter the measurements according to the measuring instructions in the <span class=""textHelpLabel"">Measuring Guide</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Save</span> button to add the measurement chart to the database.  You <span class=""textRedBold"">MUST</span> enter a complete and valid set of measurements.  You CANNOT enter zero for any of the measurements that do not have a check box next to them.  See also Calc Measures.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open an existing chart, select the name from the list box on the left and press the <span class=""textHelpLabel"">Open</span> button or double click on the name in the list box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete an existing chart, select the name from the list box and press the <span class=""textHelpLabel"">Delete</span> button.  This command CANNOT be undone.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To print an existing measurement chart, load the desired chart and press the <span class=""textHelpLabel"">Print</span> button.  To print a blank chart, press New Chart and then press the Print button.  Choose Print from the Notepad File menu to print the chart.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also designate a chart as active or inactive by checking or unchecking the <span class=""textHelpLabel"">Chart Is Active box</span>.  Marking a chart as inactive will not delete it.  It will only hide the display of the chart when the Show All Charts box is unchecked.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose to display all charts or only active records by checking or unchecking the <span class=""textHelpLabel"">Show All Charts</span> box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Done to return to the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Four screenshots follow. Each has a divider written regardless of gbPrintDoc because
        ' more subsections follow in this sub.
        sImageName = sImagePath & "Charts\meastoolbar.png"
        sCaption = "Measurement Chart Screen Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Charts\meascharttype.png"
        sCaption = "Measurement Chart Type"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Charts\chartactive1.png"
        sCaption = "Measurement Charts Active/Inactive"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' sCaption is not reassigned here, so this second active/inactive image gets the same
        ' caption as the one above, "Measurement Charts Active/Inactive".
        sImageName = sImagePath & "Charts\chartactive2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Client Information", sBodyText)
        InsertHelpRow("Client Info provides a screen for entering customer information such as name, address, and telephone.  To enter customer information, press Clients on the toolbar. ", sBodyText)
        ' The note is placed between the intro row and the list, so it appears before the client
        ' steps.
        InsertHelpNoteHTML("Client information is in no way connected to the Measurement Chart information. ", sBodyText)

        ' This is a separate list row. The previous list was already closed by
        ' EndBulletListRowHTML, so this Create starts a new one rather than extending it.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">New</span> button to clear the screen and enter a new record.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To add a new client record, enter the client information and press the <span class=""textHelpLabel"">Save</span> button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open an existing client record, select the name from the list box and press the <span class=""textHelpLabel"">Open</span> button. ", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To delete a client record, select the name from the list box and press the <span class=""textHelpLabel"">Delete</span> button.  This command CANNOT be undone.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To print a client record, load the record and press <span class=""textHelpLabel"">Print</span> on the toolbar.  The selected record will open the Print Preview screen.  Choose Print to print the document.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also save client records to a file in the PDF format by clicking on <span class=""textHelpLabel"">Report</span> on the toolbar. The Report Editor will open.  You can edit the document using the Report Editor's built in functions.  Save the report to the desired format.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To save a photo with the client record, press the Open button below the Client Photo window.  Browse to the location of the desired image and press the Open button on the Open File dialog box.  Press the Save button to save the record.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To clear the photo, press the Clear button below the Client Photo window.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also designate a client record as active or inactive by checking or unchecking the <span class=""textHelpLabel"">Client Is Active</span> box.  Marking a record as inactive will not delete it.  It will only hide the display of the chart when the Show All Clients box is unchecked.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose to display all records or only active records by checking or unchecking the <span class=""textHelpLabel"">Show All Clients</span> box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Done</span> button to return to the Measurement Charts screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "SysMgr\SMClients.png"
        sCaption = "Client Information Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)

        ' The Report Editor subsection has two intro rows, one list, a tooltip note and then five
        ' screenshots, each followed by a divider.
        InsertHelpH3("Report Editor", sBodyText)
        InsertHelpRow("The Cameo Report Editor provides a Microsoft Word-style word processor for editing Cameo Client, Measurement Chart, Style, Material, and Spec Sheet reports and Pattern Library Summaries.", sBodyText)
        InsertHelpRow("Specification Sheets can be edited in the Cameo Report Editor and exported to PDF, RTF, and DOC formatted files.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Reports can be saved to the RPT Cameo native format, the DOCX Microsoft Word document format, and the PDF Adobe Acrobat format.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Report Editor functions as most any word processor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can cut, copy, and paste text, insert and delete images, edit fonts, font size and color, and make page changes such margins and portrait or landscape orientation.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "For more extensive editing tools, save the report to the .DOCX document format and open the report in Microsoft Word.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Report Editor will open when you choose Report from the Client Database, Measurement Charts, Style Sheets, Materials Records, and Spec Sheets Report menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also access the Report Editor from the Cameo Home screen top toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open a report, choose Open from the top menu and select the report type.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to the location of the report file to open and select it. ", sBodyText)
        EndBulletListRowHTML(sBodyText)
        InsertHelpNoteHTML("Hover over each tool on the Report Editor screen to see the tooltip description for that tool.", sBodyText)
        sImageName = sImagePath & "Reports\ReportEditor.png"
        sCaption = "Report Editor"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Reports\ReportsHome.png"
        sCaption = "Report Button on Cameo Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Reports\ReportStylesScreen.png"
        sCaption = "Report Button on Style Sheet"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Reports\Toolbar.png"
        sCaption = "Reports Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)
        ' This is the sub's final image, so only its trailing divider is gated on gbPrintDoc,
        ' ending the same way as the other subs.
        sImageName = sImagePath & "Reports\Tooltips.png"
        sCaption = "Tooltips"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

End Module
