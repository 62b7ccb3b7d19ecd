''' <summary>
''' Builds the Collections catalog page as one HTML string and writes it to the file named by
''' gsCollectionsHTML. GenerateCollectionsHTML clears the module-level sBodyText and adds the head
''' and table heading. LoadCollectionsCatalogMainStyles then appends one cell per collection, using
''' row data from GetCollectionDescription and placing four cells in each table row. The table and
''' document are closed last, and the file is then overwritten.
''' </summary>
Module modCollections

    ''' <summary>
    ''' Page under construction, passed by reference to every appending routine.
    ''' </summary>
    Private sBodyText As String


    ''' <summary>
    ''' On an exception the loop stops and the error is reported, leaving any markup already
    ''' appended.
    ''' </summary>
    Friend Sub LoadCollectionsCatalogMainStyles(ByRef sBodyText As String)
        'This sub adds styles to the catalog html email

        Dim TmpPath As String = ""
        Dim FileName As String
        Dim StyleCounter As Integer
        Dim ImgScale As Double = 1
        ' Position of the next cell within its table row, cycling 1 to 4.
        Dim ImgCounter As Integer = 1
        Dim ImgPath As String
        Dim sStyleName As String = "" 'description1
        Dim sDescription As String = "" 'description2
        Dim sLabel As String = "" 'unused

        Dim iRow As Integer

        Try

            ' TmpPath is later joined to file names by plain concatenation, with no separator
            ' added.
            modFilePaths.GetCollectionsFilePath("MainStyles", TmpPath)

            For iRow = 0 To 9
                ImgPath = String.Empty
                ' The captions land shifted: the first goes to sStyleName and the second to
                ' sDescription, while the garment type is written straight into udtStyle.
                GetCollectionDescription(iRow, ImgPath, sLabel, sStyleName, sDescription, modStructures.udtStyle.GarmentType)

                If ImgPath <> String.Empty Then

                    StyleCounter = StyleCounter + 1
                    FileName = ImgPath & ".png"

                    ' Trace: cells 1 and 5 have odd counts with ImgCounter at 1, so they open
                    ' rows; cells 4 and 8 have even counts with ImgCounter at 4, so they close
                    ' them, giving two rows of four.
                    If modUtilties.IsEvenNum(StyleCounter) = False And ImgCounter = 1 Then
                        sBodyText = sBodyText & "<tr>" & vbCrLf
                    End If

                    sBodyText = sBodyText & "<td ""colspan=1"">" & vbCrLf
                    sBodyText = sBodyText & "<br />" & vbCrLf

                    sBodyText = sBodyText & "<div class=""gray-blue-med-bold"">" & sStyleName & "</div>" & vbCrLf
                    sBodyText = sBodyText & "<div class=""gray-blue-med-bold"">" & sDescription & "</div>" & vbCrLf

                    sBodyText = sBodyText & "<br />" & vbCrLf

                    ' A missing picture still leaves the cell with its captions, but with no image
                    ' or link.
                    If System.IO.File.Exists(TmpPath & FileName) Then

                        ' Opened only to read the pixel size; with ImgScale at 1, the picture
                        ' keeps its natural size.
                        Dim bmpRD As New Bitmap(System.IO.Path.GetFullPath(TmpPath & FileName))

                        sBodyText = sBodyText & "<div align=""center""><a href=""#"" onClick=""window.external.getstylename('" & ImgPath & "', '" & modStructures.udtStyle.GarmentType & "');"" return false""> <img src=""" & TmpPath & FileName & """" & " width=""" & (bmpRD.Width / ImgScale).ToString & """" & " height=""" & (bmpRD.Height / ImgScale).ToString & """" & " border = ""0"" /></a></div>" & vbCrLf

                    End If

                    sBodyText = sBodyText & "</td>" & vbCrLf

                    If modUtilties.IsEvenNum(StyleCounter) = True And ImgCounter = 4 Then
                        sBodyText = sBodyText & "</tr>" & vbCrLf
                        ' The increment below brings this back to 1 for the next row's opening
                        ' test.
                        ImgCounter = 0
                    End If

                    ImgCounter = ImgCounter + 1

                End If

                ' Cleared so that a skipped row cannot reuse the previous code. GarmentType -1
                ' marks that no type is set between rows.
                ImgPath = String.Empty
                sStyleName = String.Empty
                modStructures.udtStyle.GarmentType = -1

            Next iRow

        Catch ex As Exception

            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Only sDescription2 is reset first, so for rows 4 and 5 or any other index the remaining
    ''' outputs keep their incoming values; sTitle is never assigned.
    ''' </summary>
    Private Sub GetCollectionDescription(ByVal iRow As Integer, ByRef sCollection As String, ByRef sTitle As String, ByRef sDescription As String, ByRef sDescription2 As String, ByRef iGarmentType As Integer)

        sDescription2 = String.Empty

        Select Case iRow
            Case 0
                sCollection = "PMB05"
                sDescription = "Deco Tops, Dresses"
                sDescription2 = "and Jackets"
                iGarmentType = 16
            Case 1
                sCollection = "PMB06"
                sDescription = "Deco Skirts"
                sDescription2 = "  -   "
                iGarmentType = 18
            Case 2
                sCollection = "PMB07"
                sDescription = "Asymmetry and"
                sDescription2 = "Wearable Art"
                iGarmentType = 19
            Case 3
                sCollection = "PMB08"
                sDescription = "Ethnic Styles"
                sDescription2 = "  -   "
                iGarmentType = 20
            ' Neither row 4 nor row 5 sets a code, so the caller skips both and eight cells
            ' result.
            Case 4
            Case 5
                'do nothing
            Case 6
                sCollection = "PMB01"
                sDescription = "Ancient Styles"
                sDescription2 = "To 15th Century"
                iGarmentType = 14

            Case 7
                sCollection = "PMB02"
                sDescription = "16th Century"
                sDescription2 = "to 19th Century"
                iGarmentType = 14
            Case 8
                sCollection = "PMB03"
                sDescription = " Historic"
                sDescription2 = "Undergarments"
                iGarmentType = 14
            Case 9
                sCollection = "PMB04"
                sDescription = "Historic"
                sDescription2 = "Accessories"
                iGarmentType = 14

        End Select

    End Sub

    Friend Sub GenerateCollectionsHTML()

        Dim sCSSpath As String
        Dim sColspan As String

        sCSSpath = "css\catalog.css"
        sColspan = "4"

        sBodyText = String.Empty

        modHTML.InsertHTMLHeadHTML("Collections", sCSSpath, sBodyText)
        ' Colspan 4 matches the four cells per row emitted by the loader.
        modHTML.InsertTableHeadingHTML("Collections", modConstants.gsBlueDivider, sColspan, sBodyText)

        LoadCollectionsCatalogMainStyles(sBodyText)

        modHTML.EndHTMLTableHTML(sBodyText)
        modHTML.EndHTMLDoc(sBodyText)

        ' With append set to False, each run replaces the file.
        Using swFile As New System.IO.StreamWriter(modLIBGlobals.gsCollectionsHTML, False)

            swFile.WriteLine(sBodyText)


        End Using

    End Sub

End Module
