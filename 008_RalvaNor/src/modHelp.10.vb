Imports System.IO
Imports System.Windows.Forms
Imports RalvaNor.modConstants
Imports System.Drawing
Imports FocusedTextBox

Partial Module modHelp

#Region "Private Variables for Printing HTML"
#End Region

#Region "Print Screen Help Generation"
    'This Sub builds the base HTML document and then launches the screen HTML funtions to populate the HTML
    '   Calls the help table head and tail HTML modules as well as the individual item HTML modules
    '   At the end of the sub, a table footer is added followed by a HTML tail to end the HTML document
    Friend Sub GeneratePrintScreenHelpHTML()
        Dim sPath As String
        Dim sTempStr As String

        ' The path ends with a backslash so that each image file name can be appended directly.
        sPath = gsSystemPath & "\Help\Images\PrintScreen\"
        ' sBodyText is shared by the whole module and every helper appends to it, so it must be
        ' cleared here or a second run would append onto the previous page.
        sBodyText = String.Empty

        'Insert the help head and screen title
        Call InsertHTMLHeadHTML("Cameo Print Help", "css\help.css", sBodyText)
        Call InsertTableHeadingHTML("Cameo Print Help", gsBlueDivider, sColSpan, sBodyText)

        'Scale ===========
        Call InsertHelpH2("Scale", sBodyText)
        Call InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop-down list box.  " _
                         & "Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
        sTempStr = sPath & "PrintScale.png"
        ' Image files that are not on disk are skipped without writing any row, so a missing
        ' screenshot leaves that section as text only.
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintScaleDropDown.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Rotate Patterns ===========
        Call InsertHelpH2("Rotate Patterns", sBodyText)
        Call InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  " _
                         & "Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
        sTempStr = sPath & "PrintRotate.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Flip Patterns ===========
        Call InsertHelpH2("Flip Patterns", sBodyText)
        Call InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. " _
                        & "Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
        sTempStr = sPath & "PrintFlip.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'All to Black ===========
        Call InsertHelpH2("All to Black", sBodyText)
        Call InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  " _
                         & "This setting can be set as a default in the System Settings.", sBodyText)
        sTempStr = sPath & "PrintAlltoBlack.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Line Width ===========
        Call InsertHelpH2("Line Width", sBodyText)
        Call InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  " _
                         & "This setting can be set as a default in the System Settings.", sBodyText)
        sTempStr = sPath & "PrintLineWidth.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintLineWidthDropDown.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Select Pattern ===========
        Call InsertHelpH2("Select Pattern", sBodyText)
        ' Help text is inserted as raw HTML, so markup such as this span is rendered by the
        ' browser; the doubled quotes are the Visual Basic escape for one quote.
        Call InsertHelpRow("Click on a pattern to select it.  It will turn <span class=""textRed"">RED</span> when selected.  The pattern can now be dragged to a new location.  " _
                         & "If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
        sTempStr = sPath & "PrintSelectPattern.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintSelectPattern1.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintSelectPageDropdown.png"
        Call PlacePrintHelpImageBelow(sTempStr)


        'Select Page ===========
        Call InsertHelpH2("Select Page", sBodyText)
        Call InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  " _
                         & "Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  " _
                         & "To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
        sTempStr = sPath & "PrintSelectPage.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintSelectPage1.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Set Up ===========
        Call InsertHelpH2("Set Up", sBodyText)
        Call InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. " _
                         & "On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  " _
                         & "Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)
        sTempStr = sPath & "PrintSetup.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintSetup1.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Update Preview ===========
        Call InsertHelpH2("Update Preview", sBodyText)
        Call InsertHelpRow("The update preview button will remove rows or columns of blank pages.  <span class=""textRedBold"">UPDATE PREVIEW</span> will only remove blank pages when an entire row or entire column is blank.  " _
                        & "It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.", sBodyText)
        sTempStr = sPath & "PrintUpdatePreview.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintUpdatePreviewBefore.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintUpdatePreviewAfter.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Print Patterns ===========
        Call InsertHelpH2("Print Patterns", sBodyText)
        Call InsertHelpRow("Press the Print button to send the patterns to your printer or PDF driver.  " _
                         & "The program will display the drawing name, the number of pages to print, the selected printer driver, and the paper size.  " _
                         & "Press Yes to print the patterns.", sBodyText)
        sTempStr = sPath & "PrintButton.png"
        Call PlacePrintHelpImageBelow(sTempStr)
        sTempStr = sPath & "PrintStart.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Pop Up Menu ===========
        Call InsertHelpH2("Pop Up Menu", sBodyText)
        Call InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  " _
                         & "Right mouse click to display the pop up menu.", sBodyText)
        sTempStr = sPath & "PrintPopUp.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Middle Mouse Button ===========
        Call InsertHelpH2("Middle Mouse Button", sBodyText)
        Call InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
        sTempStr = sPath & "PrintMiddleMouse.png"
        Call PlacePrintHelpImageBelow(sTempStr)

        'Finish ===========
        Call EndHTMLTableHTML(sBodyText)
        Call InsertHelpFooterHTML(sBodyText)

        'Write the new Part Help HTML
        Call EndHTMLDoc(sBodyText)
        ' False overwrites any existing file rather than appending, and gsPrintHelpHTML must
        ' already hold the target path when this Sub runs.
        Using sgPrintHelpHTML As New StreamWriter(gsPrintHelpHTML, False)
            Call sgPrintHelpHTML.WriteLine(sBodyText)
        End Using
    End Sub
#End Region

#Region "HTML Image Place Below"

    'This Sub inserts images into the HTML document
    '   This sub is is similar to PlaceImageBelow, except that this sub allows the Help HTML document to customize the placement of the images and associated text
    '   This sub generates HTML to place an HTML image.
    '   The HTML created by this function adds an image below the last HTML command already in the file
    '   If the image is wider than 700 pixels, the image is resized smaller proportionally
    Friend Sub PlaceHelpImageBelow(ByVal sImageName As String, ByVal sCaption As String)
        ' The parameters hide the module-level sImageName and sCaption, so those fields are never
        ' changed by this Sub.
        Dim bmImage As Bitmap 'Used to get the size of the image to create the HTML string
        Dim dScale As Double = 1 'image resize

        'Only run this code if the image file exists
        If System.IO.File.Exists(sImageName) = True Then
            bmImage = New Bitmap(sImageName) 'Loads the image to get the width and height

            'This new row image name is placed below the table with a green divider above it
            'Add Starter HTML
            sBodyText = sBodyText & "<tr>" & vbCrLf
            ' Each row spans three columns, the same span used by every row these helpers write.
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            'Add a border above the image - to separate the current image from the previous
            sBodyText = sBodyText & gsGreenDivider & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            ' Dividing by ((W - 700) / 700) + 1, which equals W / 700, brings any wider image to
            ' exactly 700 pixels wide and scales the height by the same factor to keep the aspect
            ' ratio. Example: 1400 x 900 gives dScale 2 and 700 x 450. Images 700 pixels wide or
            ' narrower keep dScale 1 and their own size.
            If bmImage.Width > 700 Then dScale = ((bmImage.Width - 700) / 700) + 1 '700 pixel wide image
            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            ' CInt rounds to the nearest whole pixel, sending halves to the even number, so 450.5
            ' becomes 450.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""""" & " width=""" & CInt(bmImage.Width / dScale) & """ height=""" & CInt(bmImage.Height / dScale) & """ /></div>" & vbCrLf
            bmImage.Dispose()

            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            ' In Visual Basic a Nothing string compares equal to "", so no caption row is written
            ' for either.
            If sCaption <> "" Then
                sBodyText = sBodyText & "<tr>" & vbCrLf
                sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
                sBodyText = sBodyText & "<br />" & vbCrLf
                sBodyText = sBodyText & "</td>" & vbCrLf
                sBodyText = sBodyText & "</tr>" & vbCrLf
            End If
        End If

    End Sub

#End Region

#Region "Print Help Image Place Below"

    'This Sub inserts images into the Print Help HTML document
    '   This sub is is similar to PlaceHelpImageBelow, except that this sub allows the Print Help HTML document to customize the table
    '   This sub generates HTML to place an HTML image.
    '   The HTML created by this function adds an image below the last HTML command already in the file
    '   If the image is wider than 650 pixels, the image is resized smaller proportionally
    Friend Sub PlacePrintHelpImageBelow(ByVal sImageName As String)
        Dim bmImage As Bitmap 'Used to get the size of the image to create the HTML string
        Dim dScale As Double = 1 'image resize

        'Only run this code if the image file exists
        If System.IO.File.Exists(sImageName) = True Then
            bmImage = New Bitmap(sImageName) 'Loads the image to get the width and height
            ' Same scaling as PlaceHelpImageBelow but to 650 pixels: W / 650. Example: 1300 x 500
            ' gives dScale 2 and 650 x 250; 975 pixels wide gives dScale 1.5.
            If bmImage.Width > 650 Then dScale = ((bmImage.Width - 650) / 650) + 1 '650 pixel wide image

            'This new row image name is placed below the table with a green divider below it
            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            ' The breaks before the image and after the divider give each screenshot vertical
            ' spacing inside its single cell.
            sBodyText = sBodyText & "<br />" & vbCrLf
            'Continue placing image and associated text into the table
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt=""""" & " width=""" & CInt(bmImage.Width / dScale) & """ height=""" & CInt(bmImage.Height / dScale) & """ /></div>"
            bmImage.Dispose()

            'Add a border below the image - to separate the current image from the next
            sBodyText = sBodyText & gsGreenDivider & vbCrLf
            sBodyText = sBodyText & "<br />" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf
        End If
    End Sub
#End Region

End Module
