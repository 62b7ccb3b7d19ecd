''' <summary>
''' Builds an HTML help page for one body measurement and writes it to the file named by
''' gsMeasHelpHTML. GenerateMeasuresHelpHTML and GenerateOptionalMeasuresHelpHTML each clear the
''' shared sBodyText field and append the document head and table start. They then ask
''' GetMeasureItem or GetOptionalMeasureItem for a heading, a text row and a picture, close the
''' table and document, and overwrite the file. Both item methods choose an image folder from
''' udtGlobal.BodyType and a picture from the measurement number. They pass the picture to
''' PlaceMeasureImageBelow, which appends to the module field rather than to the item method's
''' parameter, so the field must be the string passed in for every part to land in one page.
''' </summary>
Module modMeasureHelp

    ''' <summary>
    ''' Page text being built, shared by every method here; it is reset to empty at the start of
    ''' each generate call and is read directly by PlaceMeasureImageBelow.
    ''' </summary>
    Private sBodyText As String
    ''' <summary>
    ''' Relative stylesheet path given to the head helper for both the standard and the optional
    ''' help pages.
    ''' </summary>
    Private ReadOnly sCSSFile As String = "css\measure_help.css"
    ''' <summary>
    ''' Produces the help page for the measurement chosen in giMeasIndex; the order of head, table
    ''' start, item, table end and document end matters because each helper appends to the end of
    ''' sBodyText.
    ''' </summary>
    Friend Sub GenerateMeasuresHelpHTML()
        Dim sTableWidth As String = "2"
        ' Clearing first keeps the previous page's text from being written again, since sBodyText
        ' is module state that lives on between calls.
        sBodyText = String.Empty
        InsertHTMLHeadHTML("", sCSSFile, sBodyText)
        InsertTableHeadingHTML("", "", sTableWidth, sBodyText)

        ' When gbShowAllMeasuresEntries is set no item is added, so the written page holds only
        ' the head and an empty table.
        If Not gbShowAllMeasuresEntries Then
            ' Passing the field itself ByRef makes the parameter and the field the same variable,
            ' so the image row that PlaceMeasureImageBelow adds to the field follows the heading
            ' and text in one string.
            GetMeasureItem(sBodyText)
        End If
        EndHTMLTableHTML(sBodyText)
        EndHTMLDoc(sBodyText)
        ' False opens the file for overwrite, so each call replaces the earlier help page instead
        ' of adding to it.
        Using swNewFile As New System.IO.StreamWriter(gsMeasHelpHTML, False)
            swNewFile.WriteLine(sBodyText)
        End Using
    End Sub
    ''' <summary>
    ''' Appends a heading and a description row for giMeasIndex, then the matching picture.
    ''' Recognised numbers are 1 to 20 and 100; any other value appends nothing and leaves sPicFile
    ''' empty, so no image is added either.
    ''' </summary>
    Friend Sub GetMeasureItem(ByRef sBodyText As String)

        Dim sBodyFolder As String
        ' BodyType 2 maps to Children and 1 to Men; every other value, including 0, falls through
        ' to Women, so any body type still yields a folder name.
        Select Case udtGlobal.BodyType
            Case 2
                sBodyFolder = "Children"

            Case 1
                sBodyFolder = "Men"

            Case Else
                sBodyFolder = "Women"
        End Select

        Dim sPicFile As String = ""
        ' The trailing backslash lets file names be joined directly; for BodyType 1 and index 6
        ' the picture becomes gsSystemPath\Help\Images\Measurements\Men\Waist.png.
        Dim sPicFolder As String = gsSystemPath & "\Help\Images\Measurements\" & sBodyFolder & "\"
        ' Cases are matched by value, not by position, so their scattered order (100, 19, 20, 18,
        ' 14 and so on) has no effect; a new measurement needs its own Case with its own number.
        Select Case giMeasIndex

            Case 1
                sPicFile = sPicFolder & "Chest.png"
                InsertHelpHeading("Chest Circumference", sBodyText)
                InsertHelpRow("The Chest measurement is taken around the chest, crossing the bust points, and PARALLEL to the floor.", sBodyText)
            Case 2
                InsertHelpHeading("Center Back Length", sBodyText)
                sPicFile = sPicFolder & "Cb.png"
                InsertHelpRow("With the waistline be marked PARALLEL to the floor, measure Center Back Length from the protruding bone at the back of the neck to the waistline.  The Center Back Length should be approximately 1.5 longer than the Center Front Length.", sBodyText)
            Case 3
                InsertHelpHeading("Back Shoulder Width", sBodyText)
                sPicFile = sPicFolder & "BWidth.png"
                InsertHelpRow("The Back Shoulder Width measurement taken from shoulder point to shoulder point across the back of the body.   The Back Shoulder Width should be about .5 inches to 2 inches longer than the Front Shoulder Width.", sBodyText)

            Case 4
                InsertHelpHeading("Back Shoulder Slope", sBodyText)
                sPicFile = sPicFolder & "BSlope.png"
                InsertHelpRow("The Back Shoulder Slope measurement taken from the shoulder point diagonally to the waist at center back.", sBodyText)

            Case 5
                sPicFile = sPicFolder & "Neck.png"
                InsertHelpHeading("Neck Circumference", sBodyText)
                InsertHelpRow("The Neck Circumference measurement taken around the neck.  This measurement will be approximately 13 inches for the average woman.  This measurement is taken high around the middle of the neck.", sBodyText)

            Case 6
                sPicFile = sPicFolder & "Waist.png"
                InsertHelpHeading("Natural Waist Circumference", sBodyText)
                InsertHelpRow("The Waist Circumference measurement taken around the natural waist and PARALLEL to the floor.", sBodyText)

            Case 7
                sPicFile = sPicFolder & "Hip.png"
                InsertHelpHeading("Hip Circumference", sBodyText)
                InsertHelpRow("The Hip Circumference measurement taken around the hip at its fullest point and PARALLEL to the floor.  If the circumference around the thighs is larger than around the hip, use the larger measurement.", sBodyText)

            Case 8
                sPicFile = sPicFolder & "CrotchLength.png"
                InsertHelpHeading("Crotch Length", sBodyText)
                InsertHelpRow("The Crotch Length is measured from the center front at waist through the legs to the center back at waist.", sBodyText)

            Case 9
                sPicFile = sPicFolder & "ShWrist.png"
                InsertHelpHeading("Shoulder to Wrist", sBodyText)
                InsertHelpRow("The measurement is taken from the shoulder point down the arm to the wrist bone with the elbow slightly bent.", sBodyText)

            Case 10
                sPicFile = sPicFolder & "Bicep.png"
                InsertHelpHeading("Bicep Circumference", sBodyText)
                InsertHelpRow("The Bicep Circumference measurement is taken around the fullest part of the upper arm with the arm bent slightly.", sBodyText)

            Case 11
                sPicFile = sPicFolder & "Height.png"
                InsertHelpHeading("Height", sBodyText)
                InsertHelpRow("The Height is measured from the top of the head to the bottom of the feet without shoes.", sBodyText)

            Case 100
                sPicFile = sPicFolder & "Weight.png"
                InsertHelpHeading("Weight", sBodyText)
                InsertHelpRow("Enter Weight here for information purposes only.  Weight does not affect how patterns draft.", sBodyText)

            Case 19
                sPicFile = sPicFolder & "BraSize.png"
                InsertHelpHeading("Bra Cup Size", sBodyText)
                InsertHelpRow("Retail Bra Cup Size is used to calculate the size of the side bust dart and adjustments needed to allow for the size of the breasts.", sBodyText)

            Case 20
                sPicFile = sPicFolder & "SeatedFigure.png"
                InsertHelpHeading("Seated Figure", sBodyText)
                InsertHelpRow("Check the Seated Figure option to provide pattern adaptations for individuals in wheel chairs or with mobility issues.  See the article on Adaptive Clothing Patterns on the Help Screen Articles tab.", sBodyText)

            Case 18
                sPicFile = sPicFolder & "BustRadius.png"
                InsertHelpHeading("Bust Radius", sBodyText)
                InsertHelpRow("From the ribcage directly under the breast over the bust mound to the apex of the breast.  This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)

            Case 14
                sPicFile = sPicFolder & "BraBust.png"
                InsertHelpHeading("Bra Bust Circumference", sBodyText)
                InsertHelpRow("Around the fullest part of the bust following the contours of the breasts and parallel to the floor.  This measurement should be taken while wearing your best fitting bra.", sBodyText)

            Case 15
                sPicFile = sPicFolder & "BraBustPt.png"
                InsertHelpHeading("Bra Bust Point", sBodyText)
                InsertHelpRow("From the center front at the breast bone over the curve of the breast to the nipple.  This measurement should be taken while wearing your best fitting bra.", sBodyText)

            Case 17
                sPicFile = sPicFolder & "BustCurve.png"
                InsertHelpHeading("Bust Curve", sBodyText)
                InsertHelpRow("From the center front at the breast bone around and under the breast to sideseam.  This measurement can be the measurement of the desired underwire.  This measurement should be taken without a bra on.", sBodyText)

            Case 12
                sPicFile = sPicFolder & "BustDepth.png"
                InsertHelpHeading("Bust Depth", sBodyText)
                InsertHelpRow("From the shoulder at the neck intersection to the apex of the bust.", sBodyText)

            Case 16
                sPicFile = sPicFolder & "BustMound.png"
                InsertHelpHeading("Bust Mound", sBodyText)
                InsertHelpRow("From the breastbone at center front (between the breasts) around the fullest part of the breast and across the nipple to the side of the body where the breast flesh ends.  This measurement should be taken while bending over and wearing your best fitting bra.", sBodyText)

            Case 13
                sPicFile = sPicFolder & "BustPt.png"
                InsertHelpHeading("Bust Point", sBodyText)
                InsertHelpRow("From bust apex to bust apex.", sBodyText)
        End Select

        ' Only a matched case sets sPicFile, so this test skips the image step for unrecognised
        ' measurement numbers.
        If sPicFile <> String.Empty Then
            PlaceMeasureImageBelow(sPicFile)
        End If

    End Sub
    ''' <summary>
    ''' Same page assembly as GenerateMeasuresHelpHTML but for an optional measurement chosen by
    ''' iMeas, with no gbShowAllMeasuresEntries check, so an item is requested on every call.
    ''' </summary>
    Friend Sub GenerateOptionalMeasuresHelpHTML(iMeas As Integer)
        Dim sTableWidth As String = "2"
        sBodyText = String.Empty
        InsertHTMLHeadHTML("", sCSSFile, sBodyText)
        InsertTableHeadingHTML("", "", sTableWidth, sBodyText)
        ' The module field is passed ByRef, so GetOptionalMeasureItem and PlaceMeasureImageBelow
        ' both extend the same string.
        GetOptionalMeasureItem(sBodyText, iMeas)
        EndHTMLTableHTML(sBodyText)
        EndHTMLDoc(sBodyText)
        ' Writes to the same gsMeasHelpHTML path as the standard page, so whichever generate
        ' method ran last decides the file's contents.
        Using swNewFile As New System.IO.StreamWriter(gsMeasHelpHTML, False)
            swNewFile.WriteLine(sBodyText)
        End Using
    End Sub
    ''' <summary>
    ''' Optional measurements use their own numbering, 1 to 12, separate from giMeasIndex; values
    ''' outside that range add no heading, text or picture.
    ''' </summary>
    Friend Sub GetOptionalMeasureItem(ByRef sBodyText As String, iMeas As Integer)

        Dim sBodyFolder As String
        Select Case udtGlobal.BodyType
            Case 2
                sBodyFolder = "Children"

            Case 1
                sBodyFolder = "Men"

            Case Else
                sBodyFolder = "Women"
        End Select

        Dim sPicFile As String = ""
        Dim sPicFolder As String = gsSystemPath & "\Help\Images\Measurements\" & sBodyFolder & "\"
        Select Case iMeas

            Case 1
                sPicFile = sPicFolder & "CBTopLength.png"
                InsertHelpHeading("Center Back to Top Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the desired top length along the back of body.", sBodyText)

            Case 2
                sPicFile = sPicFolder & "CBKneeLength.png"
                InsertHelpHeading("Center Back to Knee Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the knee along the back of body.", sBodyText)

            Case 3
                sPicFile = sPicFolder & "CBFloorLength.png"
                InsertHelpHeading("Center Back to Floor Length", sBodyText)
                InsertHelpRow("The measurement taken from center back at neck to the floor along the back of body.", sBodyText)

            Case 4
                sPicFile = sPicFolder & "InseamLength.png"
                InsertHelpHeading("Pant Inseam Length", sBodyText)
                InsertHelpRow("The measurement taken from the crotch to the ankle along the inside of the leg.", sBodyText)

            Case 5
                sPicFile = sPicFolder & "KneeDepth.png"
                InsertHelpHeading("Knee Depth", sBodyText)
                InsertHelpRow("The measurement take from the natural waist to the knee.", sBodyText)

            Case 6
                sPicFile = sPicFolder & "SideseamFloor.png"
                InsertHelpHeading("Sideseam to Floor", sBodyText)
                InsertHelpRow("The measurement taken from the natural waist to the floor along the side of the body.", sBodyText)

            Case 7
                sPicFile = sPicFolder & "Underbust.png"
                InsertHelpHeading("Underbust Circumference", sBodyText)
                InsertHelpRow("The measurement taken around the rib cage directly under the breasts and PARALLEL to the floor.", sBodyText)

            Case 8
                sPicFile = sPicFolder & "LowWaistCir.png"
                InsertHelpHeading("Low Waist Circumference", sBodyText)
                InsertHelpRow("The measurement taken around the body between the waist and hip and PARALLEL to the floor.", sBodyText)

            Case 9
                sPicFile = sPicFolder & "ElbowLength.png"
                InsertHelpHeading("Underarm to Elbow", sBodyText)
                InsertHelpRow("The measurement taken from the underarm to the elbow.", sBodyText)

            Case 10
                sPicFile = sPicFolder & "WristLength.png"
                InsertHelpHeading("Underarm to Wrist", sBodyText)
                InsertHelpRow("The measurement taken from the underarm to the wrist with the elbow bent.", sBodyText)

            ' The two dart point cases reuse the BustDepth and BustPt pictures that standard
            ' measurements 12 and 13 show.
            Case 11
                sPicFile = sPicFolder & "BustDepth.png"
                InsertHelpHeading("Dart Point Vertical", sBodyText)
                InsertHelpRow("The measurement take from the shoulder at the neck point to the apex of the breast.", sBodyText)

            Case 12
                sPicFile = sPicFolder & "BustPt.png"
                InsertHelpHeading("Dart Point Horizontal", sBodyText)
                InsertHelpRow("The measurement take across the breasts from nipple to nipple.", sBodyText)
        End Select

        ' As in GetMeasureItem, an unmatched iMeas leaves sPicFile empty and no image row is
        ' written.
        If sPicFile <> String.Empty Then
            PlaceMeasureImageBelow(sPicFile)
        End If

    End Sub

    ''' <summary>
    ''' Appends one table row holding a divider and the picture, scaled to at most 700 pixels wide
    ''' with its proportions kept. If the file does not exist nothing is appended, so the heading
    ''' and text appear without an image.
    ''' </summary>
    Private Sub PlaceMeasureImageBelow(sImageName As String)
        'set bitmap scaling to 1.
        Dim ipicScale As Double = 1
        If System.IO.File.Exists(sImageName) Then

            'Call the helper function to add one row to the bodyText string.
            Dim oImage As System.Drawing.Bitmap
            ' The bitmap is loaded only to read its pixel width and height; it is disposed once
            ' the markup has been built.
            oImage = New System.Drawing.Bitmap(sImageName)

            'default table to 2 columns for help
            'But graphics need to print on row 2
            sBodyText = sBodyText & "<tr>" & vbCrLf
            ' The scale works out to Width / 700, so wider pictures shrink to exactly 700 wide: a
            ' 1400 by 900 image gives scale 2 and is written as 700 by 450. Pictures 700 wide or
            ' narrower keep scale 1 and their own size.
            If oImage.Width > 700 Then
                ipicScale = (oImage.Width - 700) / 700.0 + 1
            End If

            ' The picture cell sits in its own row and spans three columns, placing the image
            ' under the heading and text rows.
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            'Add blue divider
            sBodyText = sBodyText & gsBlueDividerMeas & vbCrLf


            ' The src is the full file-system path built from sPicFolder, not a path relative to
            ' the page. CInt rounds the scaled sizes to whole pixels, with halves going to the
            ' even number.
            sBodyText = sBodyText & "<div>" &
                "<img src=""" & sImageName & """" &
                "class=""center""" &
                "alt=""""" &
                " width=""" & CStr(CInt(oImage.Width / ipicScale)) & """" &
                " height=""" & CStr(CInt(oImage.Height / ipicScale)) & """" &
                " /></div>" & vbCrLf
            ' Closing the cell and row here keeps the markup balanced before the caller appends
            ' the table end.
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf
            ' Disposing releases the lock GDI+ keeps on an image file opened as a Bitmap, so the
            ' picture file is not held open after the page is built.
            oImage.Dispose()
        End If
    End Sub
End Module
