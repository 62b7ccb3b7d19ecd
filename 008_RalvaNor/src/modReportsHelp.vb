''' <summary>
''' Builds the body of a help page for the report editor from a topic string, adding HTML fragments
''' to a caller-owned string passed by reference. The one method first writes a heading from the
''' topic. It then matches the topic against fixed labels and, in the matching block, emits text
''' rows, one opened-and-closed bullet list, an optional note, and a series of screenshots.
''' Screenshot paths are built from a read-only base folder and kept in a module field that every
''' call clears first.
''' </summary>
Module modReportsHelp

    ''' <summary>
    ''' Module-level rather than local, so it still holds the path of the last screenshot placed
    ''' after the method returns. It is cleared at the start of every call and stays empty when the
    ''' topic matches no block.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Passed unchanged to every CreateBulletListRowHTML call in this module, so all bullet lists
    ''' here get the same column span value. Editing it changes each list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Computed once, when the module's fields are first initialized, so gsSystemPath must already
    ''' hold its final value before anything in this module is first touched; a later change to
    ''' gsSystemPath is not picked up. The trailing backslash lets each block append a relative name
    ''' directly: with gsSystemPath set to C:\App, the Report Editor block asks for
    ''' C:\App\Help\Images\Reports\ReportEditor.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"

    ' *****************************************************************************************
    ' modReportsHelp.GetReportEditorHelpItem
    ' Gets the help text, tables, images, etc for the item sHelpItem
    ' *****************************************************************************************
    Friend Sub GetReportEditorHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        ' Caption for the screenshot about to be placed. Each block sets it immediately before
        ' every PlaceHelpImageBelow call, so a title is never carried over from the previous
        ' image.
        Dim sTitle As String

        ' Cleared before any branch runs so that a topic with no matching block does not leave the
        ' previous call's image path behind.
        sImageName = ""
        ' The heading is written before the Select Case, so every topic gets one, taken from the
        ' topic string exactly as passed. Because there is no Case Else, a topic matching none of
        ' the labels below produces a page with only this heading.
        InsertHelpH1(sHelpItem, sBodyText)

        ' String Case labels follow the project's Option Compare setting. Under the default Binary
        ' setting, matching is exact and case-sensitive, so "reports", or "Reports" with a
        ' trailing space, would fall through to the heading-only page. A label listed in two
        ' blocks would only ever reach the first.
        Select Case sHelpItem

            ' Two topic labels share this introduction block, so the same general overview appears
            ' whether the caller asks for the editor itself or for reports in general.
            Case "Report Editor", "Reports"
                InsertHelpRow("The Cameo Report Editor provides a Microsoft Word-style word processor for editing Cameo Client, Measurement Chart, Style, Material, and Spec Sheet reports and Pattern Library Summaries.", sBodyText)

                ' Each block opens one bullet list here and closes it with EndBulletListRowHTML
                ' before any note or image. Items must be appended between the two calls. Moving a
                ' note or row inside that span, or dropping the closing call, would change how the
                ' generated markup nests.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is called anew for every item rather than once per list, so each
                ' bullet uses whatever color it returns at that moment.
                AppendBulletItemHTMLArrow(GetArrowColor, "Reports can be saved to the RPT Cameo native format, the DOCX Microsoft Word document format, and the PDF Adobe Acrobat format.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Report Editor functions as most any word processor.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can cut, copy, and paste text, insert and delete images, edit fonts, font size and color, and make page changes such margins and portrait or landscape orientation.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "For more extensive editing tools, save the report to the .DOCX document format and open the report in Microsoft Word.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The Report Editor will open when you choose Report from the Client Database, Measurement Charts, Style Sheets, Materials Records, and Spec Sheets Report menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also access the Report Editor from the Cameo Home screen top toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open a report, choose Open from the top menu and select the report type.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Browse to the location of the report file to open and select it. ", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' The note comes after the closed list, so it forms its own element beneath the
                ' bullets rather than becoming another bullet.
                InsertHelpNoteHTML("Hover over each tool on the Report Editor screen to see the tooltip description for that tool.", sBodyText)

                ' Screenshots are placed in the order written: the path is stored in the module
                ' field, then passed along with its title. sBodyText is not handed to
                ' PlaceHelpImageBelow, so this method does not add the images to that string
                ' itself.
                sImageName = sImagePath & "Reports\ReportEditor.png"
                sTitle = "Report Editor"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ReportsHome.png"
                sTitle = "Report Button on Cameo Home Screen"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ReportStylesScreen.png"
                sTitle = "Report Button on Style Sheet"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\Toolbar.png"
                sTitle = "Reports Toolbar"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\Tooltips.png"
                sTitle = "Tooltips"
                PlaceHelpImageBelow(sImageName, sTitle)


            ' Four labels lead to the same file-type block, so a caller may ask by the general
            ' topic or by a single format name and get identical content.
            Case "File Formats", "DOCX Format", "PDF Format", "File Types"

                ' A single lead-in row introduces a three-item list of formats, each format label
                ' wrapped in a styled span.
                InsertHelpRow("Cameo supports the following file types for reports:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Doubled quotes inside a VB string literal produce a single quote mark in the
                ' text, so the span reaches the helper with its class attribute properly quoted.
                ' Any item text can carry inline markup this way.
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">RPT</span> - native Cameo report format", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">DOCX</span> - Microsoft Word document", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">PDF</span> - Adobe Reader document", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("All reports are saved in the Styles\Reports folder.", sBodyText)

                sImageName = sImagePath & "Reports\ReportEditor.png"
                sTitle = "Cameo Report Open in Report Editor"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ReportWord.png"
                sTitle = "Report Open in Word"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ReportPDF.png"
                sTitle = "Report Open in Adobe Reader"
                PlaceHelpImageBelow(sImageName, sTitle)

                ' The same folder screenshot is also placed at the end of the File Menu block, so
                ' replacing that one image file changes both help pages.
                sImageName = sImagePath & "Reports\FolderReports.png"
                sTitle = "Finished Reports Folders"
                PlaceHelpImageBelow(sImageName, sTitle)

            Case "File Menu"
                InsertHelpRow("The Report Editor <span class=""txt-dkgray""><strong>FILE</strong></span> menu provides access to the common file tools.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkblue""><strong>HOME</strong></span> button on the File toolbar to return to the Cameo Home screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open a guide, choose <span class=""txt-dkblue""><strong>OPEN</strong></span>  from the top menu.  Browse to the folder location for the file, select the file and press <span Class=""txt-medblue""><strong>OPEN</strong></span> on the Open Files toolbar.  The Report Editor can ONLY open files in the Cameo DOCX and Summaries folders.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To save the current document and overwrite the existing file, press the <span class=""txt-dkblue""><strong>SAVE</strong></span> button on the File toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To save a guide to a new name, press the <span class=""txt-dkblue""><strong>SAVE AS</strong></span> button on the File toolbar, enter a file name, and press Save. Reports will be saved to the DOCX and PDF file formats in the Cameo Reports\DOCX and PDF folders.  The Report Editor can ONLY save files in the Cameo DOCX and Summaries folders.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor, "To print your guide, press <span class=""txt-dkblue""><strong>PRINT</strong></span> on the File toolbar. The Print Properties screen will open. Select the desired page layout, paper size, etc. and then press Print to print the guide.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To preview the print document, press <span class=""txt-dkblue""><strong>PRINT PREVIEW</strong></span> on the File toolbar. The Print Preview screen will open. Make any desired changes and press Print to print the guide.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open the folder where the Reports have been saved, press the <span class=""txt-dkblue""><strong>FOLDER</strong></span>  button on the File toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To undo a previous change to the document, press the <span class=""txt-dkblue""><strong>UNDO</strong></span> button on the File toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To redo a previous change to the document, press the <span class=""txt-dkblue""><strong>REDO</strong></span> button on the File toolbar.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To change the magnification of the current document, press the <span class=""txt-dkblue""><strong>ZOOM IN</strong></span> button or the <span class=""txt-dkblue""><strong>ZOOM OUT</strong></span> button on the File toolbar.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Style summaries created during the Select Style process can also be edited in the Report Editor.  They will be found in the Reports\Summaries folder.", sBodyText)

                ' This block places the most screenshots of any topic, seven in all, in the order
                ' toolbar, dialogs, library summary and folder.
                sImageName = sImagePath & "Reports\ToolbarFile.png"
                sTitle = "File Menu Toolbar"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\FileOpen.png"
                sTitle = "Open File"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\FileSaveAs.png"
                sTitle = "Save File as"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\FilePrintProperties.png"
                sTitle = "Print Properties"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\FilePrintPreview.png"
                sTitle = "Print Preview"
                PlaceHelpImageBelow(sImageName, sTitle)


                sImageName = sImagePath & "Reports\LibrarySummary.png"
                sTitle = "Library Style Summary"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\FolderReports.png"
                sTitle = "Finished Reports Folders"
                PlaceHelpImageBelow(sImageName, sTitle)

            ' Unlike the earlier blocks, this one writes two plain rows before the list, the
            ' second serving as a lead-in sentence for the bullets.
            Case "Text Menu"
                InsertHelpRow("The <span class=""txt-dkgray""><strong>TEXT</strong></span>  menu contains tools for editing text.  To use the tools, select the text and press the tool on the toolbar to apply the text settiings.", sBodyText)
                InsertHelpRow("Text tools include:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Fonts, font sizes, and text color", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bold, italic, and underline settings", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Bullets and numbering options", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Paragraph indents", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Search and replace text", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Text styles for the document including hyperlinks.  Click the down arrow button on the Style menu to view all of the document styles. Styles correspond to the guide text settings on the <span class=""txt-dkgold""><strong>SETTINGS</strong></span> screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Clipboard shortcuts for Cut/Copy/Paste", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' As elsewhere, the note is added only after EndBulletListRowHTML, keeping the
                ' right-click hint outside the list of tools.
                InsertHelpNoteHTML("To access the Text popup menu, select the text and <span Class=""txt-medblue""><strong>RIGHT MOUSE CLICK</strong></span> on it to display the menu.", sBodyText)

                sImageName = sImagePath & "Reports\ToolbarText.png"
                sTitle = "Text Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\TextPopup.png"
                sTitle = "Text Popup Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ToolbarStyles.png"
                sTitle = "Styles Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\TextStyles.png"
                sTitle = "Document Styles"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\TextLineSpacing.png"
                sTitle = "Text Line Spacing"
                PlaceHelpImageBelow(sImageName, sTitle)

            Case "Insert Menu"
                InsertHelpRow("The <span class=""txt-dkgray""><strong>INSERT</strong></span> menu provides access to the following tools:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Adding and editing tables", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Adding and editing pictures", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Inserting bookmarks and hyperlinks", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Adding and editing headers and footers.  When you select header or footer on the Insert menu, the <span class=""txt-dkgray""><strong>DESIGN</strong></span> menu will appear.  It contains tools to edit and close headers and footers.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Inserting and editing text boxes, objects, and symbols", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Cameo automatically generates a footer containing the page number in the document and a watermark image if you added one to the company information.", sBodyText)

                sImageName = sImagePath & "Reports\ToolbarInsert.png"
                sTitle = "Insert Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\ToolbarInsertHeaders.png"
                sTitle = "Design Menu for Headers and Footers"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\InsertFooter.png"
                sTitle = "Report Footer"
                PlaceHelpImageBelow(sImageName, sTitle)

            Case "Page Layout Menu"
                InsertHelpRow(" The <span class=""txt-dkgray""><strong>PAGE LAYOUT</strong></span> menu contains the followng tools", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Margins - choose Custom Margins to display custom page settings", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Page Orientation - portrait or landscape", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Paper Size", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Insert columns, page breaks, and hyphenation", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Change the document background color", sBodyText)
                EndBulletListRowHTML(sBodyText)

                InsertHelpNoteHTML("Margins and paper sizes will be displayed in inches or millimeters according to the Print Units set on the <span class=""txt-dkgold""><strong>SETTINGS</strong></span>  screen.", sBodyText)

                sImageName = sImagePath & "Reports\ToolbarPageLayout.png"
                sTitle = "Page Layout Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\PageLayoutMargins.png"
                sTitle = "Margins"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\PageLayout1.png"
                sTitle = "Custom Margins"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\PageLayout2.png"
                sTitle = "Custom Paper Sizes"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\PageLayout3.png"
                sTitle = "Custom Page Layouts"
                PlaceHelpImageBelow(sImageName, sTitle)

            ' The topic label is Images, while the row text refers to the PICTURE tool. A caller
            ' asking for "Picture" would match nothing here and get only the heading.
            Case "Images"

                InsertHelpRow("The <span class=""txt-dkgray""><strong>PICTURE</strong></span> tools on the Insert menu, allow you to add images to your document.  Press <span class=""txt-dkgray""><strong>PICTURE</strong></span> and browse to the location of the image you wish to add and select and open it.", sBodyText)
                InsertHelpRow("To edit images, use the following tools:", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Click on the image to select it and <span Class=""txt-medblue""><strong>RIGHT MOUSE CLICK</strong></span> on the image to display a popup menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span Class=""txt-medblue""><strong>MORE LAYOUT OPTIONS</strong></span> from the menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Use the tools on the <span Class=""txt-medblue""><strong>POSITION</strong></span>, <span Class=""txt-medblue""><strong>TEXT WRAPPING</strong></span>, and <span Class=""txt-medblue""><strong>SIZE</strong></span> tabs to edit your image.  ", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Reports\Images1.png"
                ' The first screenshot here is the only one in the module given an empty caption;
                ' how an empty title is shown is decided by PlaceHelpImageBelow.
                sTitle = ""
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\Images2.png"
                sTitle = "Image Size Tools"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\Images3.png"
                sTitle = "Image Text Wrapping Tools"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\Images4.png"
                sTitle = "Image Position Tools"
                PlaceHelpImageBelow(sImageName, sTitle)

            Case "Tables"
                InsertHelpRow("The <span class=""txt-dkgray""><strong>TABLES</strong></span> menu provides access to tools for adding and editing tables.", sBodyText)
                ' Two rows precede the list, as in the Text and Images blocks. The second one
                ' explains when the DESIGN and LAYOUT menus appear, which the bullets then rely
                ' on.
                InsertHelpRow("To edit an existing table, place your cursor in one of the cells of the table. The <span class=""txt-dkgray""><strong>DESIGN</strong></span> and <span class=""txt-dkgray""><strong>LAYOUT</strong></span> menus will be displayed.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Change border properties on the <span class=""txt-dkgray""><strong>DESIGN</strong></span> menu", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Border properties include line style, line width, and border colors", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Add and delete rows in the table on the <span class=""txt-dkgray""><strong>LAYOUT</strong></span> menu", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To change table, row, column, and cell properties, press <span class=""txt-dkgray""><strong>PROPERTIES</strong></span> on the <span class=""txt-dkgray""><strong>LAYOUT</strong></span> menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Change the width and height of the table, rows and columns, and set how text is aligned within each cell.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' tables1 and tables2 show the two table menus, while table1 to table4 show the
                ' property dialogs. The names differ by a single letter, so renaming image files
                ' must keep the two sets apart.
                sImageName = sImagePath & "Reports\tables1.png"
                sTitle = "Table Design Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\tables2.png"
                sTitle = "Table Layout Menu"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\table1.png"
                sTitle = "Table Properties"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\table2.png"
                sTitle = "Row Properties"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\table3.png"
                sTitle = "Column Properties"
                PlaceHelpImageBelow(sImageName, sTitle)

                sImageName = sImagePath & "Reports\table4.png"
                sTitle = "Cell Properties"
                PlaceHelpImageBelow(sImageName, sTitle)

            ' Three separate rows come before the list, each written by its own InsertHelpRow call
            ' in the order the reader should act.
            Case "Print Preview"

                InsertHelpRow("Reports can be generated and printed For the items listed below.", sBodyText)
                InsertHelpRow("Press the Print button On the Report Editor screen To open the Print Preview window.", sBodyText)
                InsertHelpRow("Make any desired print settings and press Print To send the report To your printer.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Measurement charts", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Client records", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Style Sheets", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Materials sheets and vendor records", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Specification and costing sheets", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Pattern libraries and fit garments style summaries", sBodyText)
                EndBulletListRowHTML(sBodyText)

                ' With a single screenshot, this is the shortest image run. After it the Select
                ' ends, and any topic not matched above leaves sImageName empty, with sBodyText
                ' holding only the heading added at the start.
                sImageName = sImagePath & "Reports\ReportPrintPreview.png"
                sTitle = "Summary Print Preview"
                PlaceHelpImageBelow(sImageName, sTitle)

        End Select

    End Sub

End Module
