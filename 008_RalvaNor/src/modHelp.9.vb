' Builds the help page for printing topics by adding HTML pieces to a body string that the caller
' passes in, and by placing screenshots that illustrate each topic. GetPrintHelpItem first writes
' a heading. It then chooses the topic's content by matching the requested name against fixed
' strings, and several names can share one branch. Text is added through helper routines that take
' the body string by reference. Images are handed over through the module-level sImageName and
' sCaption, which a branch sets before each PlaceHelpImageBelow call. One more PlaceHelpImageBelow
' call after the selection places whatever image a branch left assigned.
Partial Module modHelp
	''' <summary>
	''' sBodyText is passed ByRef, so every helper call below extends the same string and the caller
	''' receives the finished text. Content appears on the page in call order: heading, paragraphs,
	''' bullet lists, notes, and then images in the order they are placed. A name that matches no
	''' Case gets the heading and the final image call, and nothing else.
	''' </summary>
	Friend Sub GetPrintHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)

		' *********************************************************************************************
		'	 Procedure:  	 GetPrintHelpItem
		' *********************************************************************************************

		sImageName = ""
		sCaption = ""
		' The heading is written before the Select, so every item starts with its title whether or
		' not it matches. sHelpItem is used as the heading text exactly as passed, so each alias
		' below shows its own name as the title.
		InsertHelpH1(sHelpItem, sBodyText)
		' Each Case lists literal topic names. To add a topic, add a Case. To give an existing
		' topic another name, add the alias to that Case's list instead of copying the branch.
		' With no Case Else, an unrecognized name gets no body text.
		Select Case sHelpItem
			' Three names share this branch. A request for "Print to PDF" and one for "PDF
			' Patterns" produce the same content; only the heading differs.
			Case "PDF Files", "Print to PDF", "PDF Patterns"
				InsertHelpRow("PDF files are most typically opened by Adobe Reader or programs such as Word. Patterns and Cameo Reports can be saved to the PDF file format.", sBodyText)
				InsertHelpRow("Patterns from all modules and libraries can be PRINTED to a PDF file.  Reports can be saved to PDF.", sBodyText)
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				InsertHelpRow("If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Articles tab on the Cameo Help screen. ", sBodyText)

				' These images come from a "Print\" subfolder under sImagePath. The other print
				' topics use sPrintImagePath instead, so any path change must be made in both
				' styles of reference.
				sImageName = sImagePath & "Print\PDFFile.png"
				sCaption = "PDF Document"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "Print\PrintPDFDriver.png"
				sCaption = "PDF Printer Driver"
				PlaceHelpImageBelow(sImageName, sCaption)
				' This third image is assigned but not placed inside the branch. The
				' PlaceHelpImageBelow call after End Select places it, so removing that call would
				' drop this screenshot from the PDF topic.
				sImageName = sImagePath & "Print\HelpPrintPDF.png"
				sCaption = "Printing to PDF Article"
			' Four names share this branch. It builds two separate bullet lists with a paragraph
			' between them. Each CreateBulletListRowHTML must be closed by EndBulletListRowHTML
			' before the next InsertHelpRow, so the list row is complete before the next row
			' starts.
			Case "Printing Patterns", "Print Screen", "Cameo Print Screen", "Print Patterns"
				' sColSpan is module-level state that sets how many columns the list row spans.
				' Every list in this routine passes the same variable, so they all share its
				' current value.
				CreateBulletListRowHTML(sColSpan, sBodyText)
				' GetArrowColor is evaluated again for each bullet. Each item therefore gets the
				' arrow color in effect when that item is added.
				AppendBulletItemHTMLArrow(GetArrowColor, "The Cameo Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The Cameo Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Review the Print Screen topics for details on the Cameo Print Screen tools.", sBodyText)
				EndBulletListRowHTML(sBodyText)

				' The second list names the modules that print patterns; it opens and closes its
				' own list row in the same way as the first.
				InsertHelpRow("Patterns can be printed from the following Cameo modules:", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Pattern Design", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Made to Fit", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Grading", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Marker Layout", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Fit Garments", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Pattern Libraries", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' This branch has only one image, and it is not placed here. It is placed by the
				' call after End Select.
				sImageName = sPrintImagePath & "PrintScreen.png"
				sCaption = "Cameo Print Screen"
			Case "All to Black"
				InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
				' Toolbar screenshots get an empty caption. The caption is still assigned on its
				' own line so the caption from the previous image is not reused.
				sImageName = sPrintImagePath & "PrintAllToBlackToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintAlltoBlack.png"
				sCaption = "Print All to Black"
				PlaceHelpImageBelow(sImageName, sCaption)
			' The assembly steps come first, then the PDF note, then three images placed inside
			' the branch in reading order.
			Case "Assembling the Patterns"
				InsertHelpRow("Follow the steps below to assemble your printed patterns.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle.", sBodyText)
				' The doubled quotes are VB's escape for a literal quote character. The output
				' contains class="textHelpLabel", which styles this bullet as a label.
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">The pages MUST overlap. The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</span>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The same PDF recommendation appears in the PDF, Registration Marks, Page
				' Numbering and Printer Setup branches. Each copy is a separate literal, so a
				' wording change must be made in every one.
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				sImageName = sPrintImagePath & "printmarks.png"
				sCaption = "Print Marks"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "assemble2.png"
				sCaption = "Row and Column and Page Numbering"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "assemble3.png"
				sCaption = "Page Layout"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Lists the settings that can be saved as defaults, then explains the less obvious one
			' in a following paragraph.
			Case "Default Print Settings"
				InsertHelpRow("The following settings can be set as defaults on the System Tools Settings screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Line Width", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "All to Black", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Suppress Print Marks and Numbering", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpRow("Suppress Print Marks and Numbering turns off the printing of the registration marks and the row and column numbers at the bottom of the page.  This is useful if you are printing to a plotter or large format printer.", sBodyText)
				sImageName = sPrintImagePath & "PrintSettings.png"
				sCaption = "Default Print Settings"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Flip, Line Width, Rotate and Scale share one layout: a paragraph, a toolbar image
			' with an empty caption, then a before-and-after pair of screenshots, all placed
			' inside the branch.
			Case "Flip Patterns"
				InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
				sImageName = sPrintImagePath & "PrintFlipToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintFlipBefore.png"
				sCaption = "Before Flip"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintFlipAfter.png"
				sCaption = "After Flip"
				PlaceHelpImageBelow(sImageName, sCaption)
			Case "Line Width"
				InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
				sImageName = sPrintImagePath & "PrintLineWidthToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintLineWidthNormal.png"
				sCaption = "Print Line Width - Normal"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintLineWidthBold.png"
				sCaption = "Print Line Width - Bold"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Short topics such as this one place their single image inside the branch.
			Case "Middle Mouse Button"
				InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
				sImageName = sPrintImagePath & "MiddleMouse.png"
				sCaption = "Middle Mouse Button"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Same single-paragraph, single-image layout as the middle-mouse topic.
			Case "Pop Up Menu"
				InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
				sImageName = sPrintImagePath & "PrintPopUp.png"
				sCaption = "Right Mouse Button Pop Up Menu"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Two names reach this branch. The bullets repeat part of the assembly topic without
			' the overlap-required wording.
			Case "Registration Marks", "Print Registration Marks"
				InsertHelpRow("Registration marks are placed on all four corners of each page to provide a method for accurately taping the pages together.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped registration marks in each corner.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page matching the pie wedges by butting the pie wedges together to form a circle.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</span>", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Each InsertHelpNoteHTML call adds a separate note block, so these four notes
				' appear in the order they are called.
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				InsertHelpNoteHTML("Set toggle for on/off the page numbering and registration marks on the System Settings screen.", sBodyText)
				InsertHelpNoteHTML("Set a program alert on the System Settings screen to tell you when page number and registration marks have been turned off.", sBodyText)
				InsertHelpNoteHTML("Registration Marks/Page Numbers can be toggled on and off on the Pattern Editor and Yardage Calculator File menus.", sBodyText)
				' Four images follow: marks, the pie detail, the setting, and the alert. The alert
				' image is also used by the Page Numbering branch.
				sImageName = sPrintImagePath & "PrintMarks.png"
				sCaption = "Registration Marks"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintPieMarks.png"
				sCaption = "Pie Registration Marks"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintMarksSettings.png"
				sCaption = "Registration Marks on System Settings"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintMarksAlert.png"
				sCaption = "Registration Marks Alert"
				PlaceHelpImageBelow(sImageName, sCaption)
			' This branch has no paragraph; it opens directly with a bullet list.
			Case "Print Button"
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button to send the patterns to your printer or PDF driver.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, " Press Yes to print the patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				sImageName = sPrintImagePath & "PrintButton.png"
				' The caption reuses the incoming topic name, so this image's caption reads "Print
				' Button", the same as the heading.
				sCaption = sHelpItem
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintStart.png"
				sCaption = "Start Printing"
				PlaceHelpImageBelow(sImageName, sCaption)
			' The notes here largely match the Registration Marks branch, but the wording differs
			' slightly ("page numbers" and "page numbering"). Because these are separate literals,
			' editing one branch does not change the other.
			Case "Print Numbering", "Page Numbering"
				InsertHelpRow("Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Arrange the pages in the order of the row and column numbers.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Overlap each page to match the registration marks in each corner.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""textHelpLabel"">The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</span>", sBodyText)
				EndBulletListRowHTML(sBodyText)
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
				InsertHelpNoteHTML("Set toggle for on/off the page numbers and registration marks on the System Settings screen.", sBodyText)
				InsertHelpNoteHTML("Set a program alert on the System Settings screen to tell you when page numbering and registration marks have been turned off.", sBodyText)
				InsertHelpNoteHTML("Registration Marks/Page Numbers can be toggled on and off on the Pattern Editor and Yardage Calculator File menus.", sBodyText)
				' Five images are placed in sequence. The alert image and its caption repeat the
				' ones in the Registration Marks branch.
				sImageName = sPrintImagePath & "PrinterNumbers.png"
				sCaption = "Row and Column and Page Numbering"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PageLayout.png"
				sCaption = "Page Layout"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "SystemSettings.png"
				sCaption = "Page Numbering on System Settings"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintMarksAlert.png"
				sCaption = "Registration Marks Alert"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintMarksToggle.png"
				sCaption = "Registration Marks on File Menu"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Printer Setup has the most notes and images of any topic. The notes are added after
			' the list closes, so they appear below it.
			Case "Printer Setup"
				InsertHelpRow("When you first press Print Patterns, the properties screen for your current printer driver will appear.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the printer name, paper size, paper orientation, and all other printer settings.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Once on the print screen, you can return to the Printer Properties screen by pressing the Print Setup button.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select a PDF driver on the Print Properties screen to create a PDF file of the patterns.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' The apostrophe in "printer’s" is a typographic character inside the literal and
				' is copied into the output unchanged.
				InsertHelpNoteHTML("If you are installing the printer or plotter driver for the first time, it is helpful to print the test page during the driver installation process.  If your printer or plotter does not work in Windows, it will not work in Cameo.  Printer functions are solely determined by your printer’s device driver.  For example, if your driver does not have a Custom Paper Size option, we cannot provide one.", sBodyText)
				InsertHelpNoteHTML("Be certain your printer name can be selected in the first drop-down box in the Print Setup screen.  If not, you will need to install the proper driver through the Windows/Add Printer icon.", sBodyText)
				InsertHelpNoteHTML("The Print Setup screens for your printer driver may look different than those pictured here.  Print Setup screens and properties will vary with your version of Windows. Your printer manual and manufacturer can guide you further.", sBodyText)
				' This copy of the PDF recommendation adds a sentence pointing to the Articles
				' tab, with HOME styled as a label by the inline span.
				InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.  If you are unfamiliar with printing to PDF, review the article on the Articles tab on the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)
				sImageName = sPrintImagePath & "PrintSetupScreen.png"
				sCaption = "Printer Properties Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintSetupLegal.png"
				sCaption = "Printer Properties"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintPDFDriver.png"
				sCaption = "PDF Printer Driver Selection"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintSetupToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintSetupButton.png"
				sCaption = "Print Setup Button on Print Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintMakeCustomPaper.png"
				sCaption = "Create Custom Paper Sizes"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Same toolbar, before and after layout as Flip Patterns.
			Case "Rotate Patterns"
				InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
				sImageName = sPrintImagePath & "PrintRotateToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintRotateBefore.png"
				sCaption = "Rotate Patterns Before"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintRotateAfter.png"
				sCaption = "Rotate Patterns After"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Before and after show full scale against quarter scale. Both images are placed
			' inside the branch.
			Case "Scale Patterns"
				InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop-down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
				sImageName = sPrintImagePath & "PrintScaleToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintScaleBefore.png"
				sCaption = "Print Scale - Full Scale"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintScaleAfter.png"
				sCaption = "Print Scale - Quarter Scale"
				PlaceHelpImageBelow(sImageName, sCaption)
			' "Save Paper" is an alias, so it shows the same content under a different heading.
			Case "Select Patterns", "Save Paper"
				InsertHelpRow("To move patterns around on the Print screen to save paper, click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
				sImageName = sPrintImagePath & "PrintSelectPatternToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintSelectPattern.png"
				sCaption = "Select Patterns"
				PlaceHelpImageBelow(sImageName, sCaption)
			' The paragraph describes the selection colors. Two images follow, with the toolbar
			' image uncaptioned.
			Case "Select Pages"
				InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
				sImageName = sPrintImagePath & "PrintSelectPageToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintSelectPage.png"
				sCaption = "Select Pages"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Two notes follow the paragraph and explain the limits of Update Preview. Three
			' images are placed: the toolbar, then before and after.
			Case "Update Preview"
				InsertHelpRow("Update Preview will remove rows or columns of blank pages.", sBodyText)
				InsertHelpNoteHTML("Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
				InsertHelpNoteHTML("If there are blank pages OUTSIDE of the patterns, use Select Page to select only those pages needed to complete all patterns.", sBodyText)
				sImageName = sPrintImagePath & "PrintUpdatePreviewToolbar.png"
				sCaption = ""
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintUpdatePreviewBefore.png"
				sCaption = "Marker Before Update Preview"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sPrintImagePath & "PrintUpdatePreviewAfter.png"
				sCaption = "Marker After Update Preview"
				PlaceHelpImageBelow(sImageName, sCaption)
			' Both capitalizations are listed so that either spelling reaches this branch, whether
			' the module compares strings with or without regard to case.
			Case "RePrint Patterns", "Reprint Patterns"
				InsertHelpRow("The Cameo Print screen automatically saves the layout of your patterns as seen on the Print screen each time you close the Print screen.", sBodyText)
				InsertHelpRow("Reprint Patterns allows you to recall a style that has been previously printed and reprint it.", sBodyText)
				InsertHelpRow("You can choose to print one or all patterns. ", sBodyText)
				InsertHelpNoteHTML("If settings for the printer you originally selected have changed since saving the selected print layout or you have a different printer, the printer layout CANNOT reopen exactly the same as it was saved.", sBodyText)
				sImageName = sPrintImagePath & "PrintScreen.png"
				sCaption = "Cameo Print Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				' The second image is assigned but not placed here. The call after End Select
				' places it.
				sImageName = sPrintImagePath & "ReprintScreen.png"
				sCaption = "Reprint Patterns"
			' The four module-specific reprint topics share one layout: an intro paragraph, a
			' bullet list of steps, and two images from a module subfolder under sImagePath. Each
			' leaves its second image for the call after End Select.
			Case "Reprint Pattern Design Patterns"
				InsertHelpRow("Pattern Design patterns can be reprinted from the File/Reprint Patterns menu", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint Pattern Design patterns, choose New Design on the Pattern Design Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">RePrint</span> on the File drop down menu.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the patterns to reprint.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <span class=""textHelpLabel"">This command CANNOT be undone.</span>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Made to Fit Home screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Images come from the "PDS\" subfolder. Only the first one is placed inside the
				' branch.
				sImageName = sImagePath & "PDS\PDSReprint1.png"
				sCaption = "Reprint on Pattern Design File Menu"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "PDS\PDSReprint2.png"
				sCaption = "Reprint Pattern Design Patterns"
			' Same layout as the Pattern Design reprint topic, with steps that start from the Made
			' to Fit Home screen.
			Case "Reprint Client Patterns"
				InsertHelpRow("Client patterns can be reprinted from the Made to Fit Print screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint client patterns, choose Print Patterns from the Made to Fit Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">RePrint</span> button on the toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the patterns to reprint.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <span class=""textHelpLabel"">This command CANNOT be undone.</span>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Made to Fit Home screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Images come from the "MTF\" subfolder. The second image is left for the call
				' after End Select.
				sImageName = sImagePath & "MTF\MTF15.png"
				sCaption = "Reprint on Edit/Print Made to Fit Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "MTF\MTF16.png"
				sCaption = "Reprint Client Patterns"
			' Same layout again, for the Grading module.
			Case "Reprint Graded Patterns"
				InsertHelpRow("Graded patterns can be reprinted from the Grading Print screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint graded patterns, choose Print Patterns from the Grading Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">RePrint</span> button on the toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the patterns to reprint.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <span class=""textHelpLabel"">This command CANNOT be undone.</span>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Grading Home screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Images come from the "GRD\" subfolder. The second image is placed after End
				' Select.
				sImageName = sImagePath & "GRD\GRDReprint1.png"
				sCaption = "Reprint on Edit/Print Graded Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "GRD\GRDReprint2.png"
				sCaption = "Reprint Graded Nests"
			' Same layout again, for the Marker Layout module.
			Case "Reprint Marker Layouts"
				InsertHelpRow("Markers can be reprinted from the Marker Layout Print screen.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint graded patterns, choose Print Markers on the Marker Layout Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">RePrint</span> button on the toolbar.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the marker to reprint.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button on the Reprint screen toolbar to open the patterns onto the Cameo Print screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Delete button on the Reprint screen toolbar to delete client patterns from the Reprint list.  <span class=""textHelpLabel"">This command CANNOT be undone.</span>", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the Done button to return to the Marker Layout Home screen.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Images come from the "LYT\" subfolder. The second image is placed after End
				' Select.
				sImageName = sImagePath & "LYT\LYTReprint.png"
				sCaption = "Reprint on Edit/Print Markers"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "LYT\LYTReprint2.png"
				sCaption = "Reprint Marker Layout"
			' This reprint topic has seven steps and covers both Fit Garments and the Pattern
			' Libraries.
			Case "Reprint Library Patterns"
				InsertHelpRow("Patterns saved and printed in the Fit Garments module or any of the Pattern Libraries can be reprinted from the Style Catalog Print drop down menu.", sBodyText)
				CreateBulletListRowHTML(sColSpan, sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Open the Fit Garments module or desired Pattern Library from the Cameo Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To reprint patterns, choose Style Catalog on the Home screen.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Reprint Patterns</span> on the Print drop down menu.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "A list of saved print layouts will appear.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired layout from the list box to view it.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Reprint Patterns</span> button on the toolbar and the Print screen will open.", sBodyText)
				AppendBulletItemHTMLArrow(GetArrowColor, "To delete the selected layout, press the Delete Print Layout button on the Print screen toolbar.", sBodyText)
				EndBulletListRowHTML(sBodyText)
				' Images come from the "LIB\" subfolder. The second image is placed after End
				' Select.
				sImageName = sImagePath & "LIB\ReprintStyleCatalog.png"
				sCaption = "Reprint on Style Catalog Screen"
				PlaceHelpImageBelow(sImageName, sCaption)
				sImageName = sImagePath & "LIB\ReprintStyle.png"
				sCaption = "Reprint Library Patterns"
		End Select
		' Places the image currently held in sImageName and sCaption. For the PDF, Printing
		' Patterns and reprint branches, this is the only call that places their last assigned
		' image. For a topic that matched no Case, it receives the values cleared at the start of
		' the routine.
		PlaceHelpImageBelow(sImageName, sCaption)

	End Sub
End Module
