' Builds the help page for each measurement-chart topic by appending HTML fragments to the
' caller's body string and placing screenshots with captions. The topic label picks a Select Case
' branch that adds paragraphs, notes and arrow-bullet lists, then points the module-level
' sImageName and sCaption at screenshots. Within each branch, every image except the last is
' placed at once; the last is only assigned and is placed by the single call after End Select. Any
' change to a branch must keep that handoff, or its final image is dropped or placed twice.
Imports System.IO

Partial Module modHelp

    ''' <summary>
    ''' Help for Measurements
    ''' </summary>
    ''' <param name="sHelpItem">Help Item</param>
    ''' <param name="sBodyText">Help Text</param>
    Friend Sub GetMeasuresHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' Both fields are module-level state shared with the rest of modHelp, so they are cleared
        ' first; otherwise the final placement could reuse an image left by an earlier topic whose
        ' branch sets no image.
        sImageName = ""
        sCaption = ""

        ' The heading is written before matching, so even an unrecognised label gets its own title
        ' above the fallback text.
        InsertHelpH1(sHelpItem, sBodyText)

        ' Several branches list two labels, so two different topic names produce the same page; a
        ' label that matches none falls to Case Else.
        Select Case sHelpItem
            Case "Taking Measurements"
                InsertHelpRow("Body measurements are required for women, men, and children for the Fit Garments, Made to Fit, Grading and Pattern Libraries to function.  Instructions for taking each measurement will appear on the Measurement Chart screen when you click in any measurement text box.  You can also access measuring instructions from the Measuring Guide on the menu at the top of this help screen.", sBodyText)
                InsertHelpRow("The Measuring Guide provides detailed instructions on taking measurments for women, men, and children as required by Cameo.  Access the Measurements and Fit Guide from the menu at the top of this help screen.  The guide will open in Adobe Acrobat Reader and can be printed, if desired.", sBodyText)

                ' Paths are built by plain concatenation, so sImagePath must already end with a
                ' separator for "Charts\..." to form a valid path.
                sImageName = sImagePath & "Charts\meashelp.png"
                sCaption = "Measurements Help"
                ' This call is given only the name and caption, not sBodyText, so images are
                ' placed through whatever state PlaceHelpImageBelow keeps, not by this string.
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Assigned but not placed here; the call after End Select places it as the second
                ' and last image of this topic.
                sImageName = sImagePath & "Charts\HelpGuides.png"
                sCaption = "Measurements and Fit Guide"
            Case "Photos", "Chart Photos"
                InsertHelpRow("Photos can be saved with measurement charts.", sBodyText)

                ' Bullet lists must be opened with the shared column span, filled item by item,
                ' and closed with EndBulletListRowHTML in that order, or the body is left with an
                ' open list row.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is evaluated again for every bullet, so every item in the list
                ' uses whatever colour it returns at that moment.
                AppendBulletItemHTMLArrow(GetArrowColor, "To save front, back, and side view photos with the measurement chart, click on the Photos tab on the Measurement Charts screen.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the Open button next to each view you would like to open.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Browse to the location of the photo to open it. ", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To clear a photo, press the Clear button next to the view.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Save the measurement chart. The photos will be included when you print the measurement chart.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Charts\chartphotos.png"
                sCaption = "Measurement Chart Photos"
            ' Traced through, this topic yields three images in order: women's and men's are
            ' placed inside the branch, and children's is placed by the call after End Select.
            Case "Measurements"
                InsertHelpRow("The body measurements pictured below are required for women, men, and children for the Fit Garments, Made to Fit, Grading, and Pattern Libraries to function.", sBodyText)

                sImageName = sImagePath & "Charts\measwomen.png"
                sCaption = "Women's Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\measmen.png"
                sCaption = "Men's Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\measchildren.png"
                sCaption = "Children's Measurements"
            ' The bullet text carries inline HTML, so span classes and strong tags are rendered by
            ' the help viewer, not shown as text.
            Case "Chart Functions", "Measurement Charts"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' Doubled quotes inside the literal produce the single quotes the class attribute
                ' needs in the emitted HTML.
                AppendBulletItemHTMLArrow(GetArrowColor, "To enter a new measurement chart, press <span class=""textHelpLabel"">New</span> on the top menu.  Enter the first and last name for the chart.  Enter the measurements according to the measuring instructions in the <span class=""textHelpLabel"">Measuring Guide</span>.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Save</span> button to add the measurement chart to the database.  You <span class=""textRedBold"">MUST</span> enter a complete and valid set of measurements.  You CANNOT enter zero for any of the measurements that do not have a check box next to them.  See also Calc Measures.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To open an existing chart, select the name from the list box on the left and press the <span class=""textHelpLabel"">Open</span> button or double click on the name in the list box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To delete an existing chart, select the name from the list box and press the <span class=""textHelpLabel"">Delete</span> button.  This command CANNOT be undone.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To print an existing measurement chart, load the desired chart and press the <span class=""textHelpLabel"">Print</span> button.  To print a blank chart, press New Chart and then press the Print button.  Choose Print from the Notepad File menu to print the chart.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also designate a chart as active or inactive by checking or unchecking the <span class=""textHelpLabel"">Chart Is Active box</span>.  Marking a chart as inactive will not delete it.  It will only hide the display of the chart when the Show All Charts box is unchecked.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Choose to display all charts or only active records by checking or unchecking the <span class=""textHelpLabel"">Show All Charts</span> box.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press Done to return to the <span class=""textHelpLabel"">HOME</span> screen.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Charts\meastoolbar.png"
                sCaption = "Measurement Chart Screen Toolbar"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\meascharttype.png"
                sCaption = "Measurement Chart Type"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The two active/inactive screenshots share one caption; the second is deferred to
                ' the final placement like every other last image.
                sImageName = sImagePath & "Charts\chartactive1.png"
                sCaption = "Measurement Charts Active/Inactive"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\chartactive2.png"
                sCaption = "Measurement Charts Active/Inactive"
            ' A note row sits between the intro paragraph and the bullet list, so the order of
            ' these calls sets the order on the page.
            Case "Optional Measurements", "Optional Bra Measures"
                InsertHelpRow("The Measurements screen provides several optional measurements for drafting bras for women.", sBodyText)
                InsertHelpNoteHTML("The program can calculate any or all of these measurements as desired.", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To calculate measurements, you must enter a valid NON-zero number for ALL measurements that do not have a check box next to them.  <strong>Any measurment that does not have check box next to it is REQUIRED</strong>.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Check the boxes next to any of the optional measurements you want to enter and then enter the measurements in those boxes.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <strong>Save</strong> on the toolbar to calculate any bra measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To make changes to any calculated measurements, check the box next to the measurement to enable it and change the data as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Press <strong>Save</strong> on the toolbar to save the final chart.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Charts\measbra.png"
                sCaption = "Optional Bra Measurements"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\measbra2.png"
                sCaption = "Optional Bra Check Boxes"
            ' This branch writes no intro paragraph; the page is the heading, a two-item list and
            ' one deferred image.
            Case "Measurement Videos"
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "To access movies illustrating each measurement and how it is taken, press the Videos button on the top menu.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "The video for the currently selected measurement will begin to play.", sBodyText)
                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "Charts\cameomeasvideo.png"
                sCaption = "Measurement Tutorial Videos"
            ' Two notes come before the list and one after it, and each is a separate call in page
            ' order.
            Case "Optional Data"
                InsertHelpRow("To enter and save optional data with the measurement chart, click on the Optional Data tab on the Measurements screen.", sBodyText)
                InsertHelpNoteHTML("Data entered here is optional.  It is not used directly by the program and will not affect how the patterns draft.  This data can be used as a reference for making design and fit settings.", sBodyText)
                InsertHelpNoteHTML("If the ""Always include optional data on charts and summaries"" box is checked on the System Settings screen, any optional data saved with the chart will appear when the chart or summary is saved or printed.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "There are several pre-set measurements that you can use as desired.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "You can also enter and save additional custom measurements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Enter the measurement label and then enter the desired measurement.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to save the measurement labels as default.  If checked, the labels will appear for each measurement chart.", sBodyText)
                EndBulletListRowHTML(sBodyText)
                ' Added only after the list is closed, so it appears below the bullets and not
                ' inside them.
                InsertHelpNoteHTML("Pre-set measurements will vary among the Cameo Pattern Libraries.", sBodyText)

                sImageName = sImagePath & "Charts\measoptionaldata.png"
                sCaption = "Optional Measurement Data"
            ' Three screenshots: summary and print preview are placed here, and the report image
            ' is placed after End Select.
            Case "Chart Summary"
                InsertHelpRow("A summary of the measurement chart including the body measurements, optional data, and photos can be viewed by clicking on the Chart Summary tab.", sBodyText)

                sImageName = sImagePath & "Charts\ChartSummary.png"
                sCaption = "Measurement Chart Summary"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\ChartPrintPreview.png"
                sCaption = "Measurement Chart Print Preview"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "Charts\MeasChartReport.png"
                sCaption = "Measurement Chart Report"
            Case "Standard Meas. Charts"
                ' The global retail flag decides between a one-line notice and the full set of
                ' standard charts.
                If gbRetailMode = False Then
                    ' Neither image field is set in this branch, so the final placement receives
                    ' the values cleared at the top of the method.
                    InsertHelpRow("This program is running in evaluation mode.  The standard measurement charts are not available.", sBodyText)
                Else
                    InsertHelpRow("Standard measurement charts have been developed for several size ranges.", sBodyText)

                    ' Seven size-range images follow; six are placed here in order and Womens is
                    ' left for the final placement.
                    sImageName = sImagePath & "Charts\StandardAdolescents.png"
                    sCaption = "Adolescents"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardChildrens.png"
                    sCaption = "Childrens"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardInfants.png"
                    sCaption = "Infants"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardJuniors.png"
                    sCaption = "Juniors"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardMens.png"
                    sCaption = "Mens"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardMisses.png"
                    sCaption = "Misses"
                    PlaceHelpImageBelow(sImageName, sCaption)

                    sImageName = sImagePath & "Charts\StandardWomens.png"
                    sCaption = "Womens"

                    ' Unlike sImagePath, gsSystemPath is joined with a leading backslash, so it is
                    ' expected without a trailing separator. The existence check guards the
                    ' launch, so a missing file simply skips it.
                    If File.Exists(gsSystemPath & "\Help\CameoStandardMeasChartsPDF") Then
                        ' The external launch happens before the Womens image is placed, so it
                        ' starts while this page is still being built; the path is used exactly as
                        ' written, with no extension added.
                        System.Diagnostics.Process.Start(gsSystemPath & "\Help\CameoStandardMeasChartsPDF")
                    End If
                End If
            ' Reached for any label not listed above, such as an unknown topic, and shows a prompt
            ' to choose an item instead of topic content.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)

                sImageName = sImagePath & "CameoWelcome.png"
                ' The welcome image is placed with no caption text.
                sCaption = ""
        End Select

        ' Runs for every branch and places the image each branch assigned last, which is the only
        ' placement of that image.
        PlaceHelpImageBelow(sImageName, sCaption)
    End Sub

End Module
