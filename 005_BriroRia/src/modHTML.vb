' Builds HTML help and article pages as text by appending fragments to a string the caller passes
' ByRef, so each call adds to the end of the same buffer and nothing is ever removed. A page is
' assembled by calling the pieces in document order. First comes a head writer, then table rows
' whose opening and closing helpers must be paired, with list items placed between them, and
' finally the table and document closers. The shared flag gbPrintDoc adds spacer divs and shrinks
' article images for print. gbResetArrowColor and gbResetDividerColor restart the colour cycles
' that are kept in static counters.
Imports System.Windows.Forms
Module modHTML
    ''' <summary>
    ''' Opens a table row, a cell spanning sColSpan columns and an ordered list. It must be followed
    ''' by AppendNumberedListItemHTML calls and then EndNumberedListRowHTML, which closes all three.
    ''' sColSpan is written into the attribute as given.
    ''' </summary>
    Friend Sub CreateNumberedListRowHTML(ByVal bStepLabel As Boolean, ByVal sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf
        'adds spacing before lists in Help File
        If bStepLabel = False Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<ol>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Closes the list, cell and row opened by CreateNumberedListRowHTML; in print mode a spacer
    ''' div is appended between the cell and row closing tags.
    ''' </summary>
    Friend Sub EndNumberedListRowHTML(ByRef sBodyText As String)
        sBodyText = sBodyText & "</ol>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Opens a row, a cell and a bullet list styled list-body; EndBulletListRowHTML closes them.
    ''' </summary>
    Friend Sub CreateBulletListRowHTML(ByVal sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf

    End Sub
    ''' <summary>
    ''' Works like CreateBulletListRowHTML but adds the customIndent class to the list; it is also
    ''' closed by EndBulletListRowHTML.
    ''' </summary>
    Friend Sub CreateIndentedBulletListRowHTML(ByVal sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText = sBodyText & "<ul class=""list-body customIndent"">" & vbCrLf

    End Sub
    Friend Sub EndBulletListRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</ul>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' Setting this flag makes the next GetArrowColor call restart its colour cycle, so each
        ' bullet list begins with the same arrow colour.
        gbResetArrowColor = True

    End Sub
    Friend Sub AppendNumberedListItemHTML(ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li>" & sText & "</li>" & vbCrLf

    End Sub
    ''' <summary>
    ''' sColor is used as a class prefix, so "blue" yields class blue-arrow; GetArrowColor returns
    ''' values in this form.
    ''' </summary>
    Friend Sub AppendBulletItemHTMLArrow(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & "<span class=""textListBody"">" & sText & "</span></li>" & vbCrLf

    End Sub
    Friend Sub AppendBulletItemHTMLArrowIndented(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class="" ident-left-20 " & sColor & "-arrow" & """>" & "<span class=""textListBody"">" & sText & "</span></li>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Starts the document with the doctype, a head holding the title and the stylesheet link from
    ''' sCSS, and then opens body. It must come first and be matched by EndHTMLDoc at the end.
    ''' </summary>
    Friend Sub InsertHTMLHeadHTML(ByVal sTitle As String, ByVal sCSS As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=""" & sCSS & """ rel=""stylesheet"" style type=""text/css"" />" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Opens a new table and writes one complete heading row into it; the table stays open for
    ''' further rows until EndHTMLTableHTML. sDivider is inserted as raw markup only when it is
    ''' non-empty.
    ''' </summary>
    Friend Sub InsertTableHeadingHTML(ByVal sTitle As String, ByVal sDivider As String, ByVal sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">" & sTitle & "</div>" & vbCrLf
        If sDivider <> String.Empty Then
            sBodyText = sBodyText & sDivider & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub


    ''' <summary>
    ''' Writes the same head as InsertHTMLHeadHTML and then opens a table straight away, with no
    ''' heading row.
    ''' </summary>
    Friend Sub InsertArticleTableHeadingHTML(ByVal sTitle As String, ByVal sCSS As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=""" & sCSS & """ rel=""stylesheet"" style type=""text/css"" />" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        sBodyText = sBodyText & "<table>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Closes a cell and a row as well as the table, so the caller must leave a row and cell open
    ''' before calling it.
    ''' </summary>
    Friend Sub EndHTMLTableHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "</table>"

    End Sub
    Friend Sub EndHTMLDoc(ByRef sBodyText As String)

        sBodyText = sBodyText & "</body>"
        sBodyText = sBodyText & "</html>"

    End Sub
    ''' <summary>
    ''' Adds a row with the logo image from the Help images folder under gsSystemPath; if the file
    ''' does not exist nothing is appended.
    ''' </summary>
    Friend Sub PlaceLogoImageHTML(ByRef sBodyText As String)
        Dim lResizedWidth As Double = 1
        Dim lTempImage As Bitmap
        Dim sImageName As String = gsSystemPath & "\Help\Images\misc\WGLogo.png"


        If System.IO.File.Exists(sImageName) = True Then
            lTempImage = New Bitmap(sImageName)

            If lTempImage.Width > 700 Then
                ' The scale factor works out to width/700, so the written width is 700. For
                ' example, a 1050x300 image gives (350/700)+1 = 1.5 and is written as 700x200.
                ' Images up to 700 wide keep factor 1 and their own size.
                lResizedWidth = ((lTempImage.Width - 700) / 700) + 1
            End If

            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<div><img src=""" & sImageName & """" & "alt=""" & """ width=""" & CInt(lTempImage.Width / lResizedWidth) & """ height=""" & CInt(lTempImage.Height / lResizedWidth) & """ /></div>" & vbCrLf
            ' The bitmap is read only for its dimensions and is disposed once the size is written,
            ' which releases the file.
            lTempImage.Dispose()
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

        End If

    End Sub
    ''' <summary>
    ''' Adds a spacer row, the image row and, if sCaption is not empty, a caption row. When
    ''' sImageName does not exist no rows are appended at all. The width limit is 700, or 600 in
    ''' print mode.
    ''' </summary>
    Friend Sub PlaceArticleImageBelow(ByRef sBodyText As String, ByVal sImageName As String, ByVal sCaption As String)
        Dim lResizedWidth As Double = 1
        Dim lTempImage As Bitmap
        Dim lImageSize As Integer = 700

        If gbPrintDoc Then
            lImageSize = 600
        End If

        If System.IO.File.Exists(sImageName) = True Then
            lTempImage = New Bitmap(sImageName)

            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText = sBodyText & "<br />" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            If lTempImage.Width > lImageSize Then
                ' Uses the same scaling as PlaceLogoImageHTML with the limit in lImageSize. For
                ' example, a 900-wide image in print mode gives 1.5 and is written 600 wide, with
                ' its height divided by 1.5.
                lResizedWidth = ((lTempImage.Width - lImageSize) / lImageSize) + 1
            End If

            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            ' Print mode centres the image through a textCenter wrapper div; otherwise the image
            ' itself carries the center class.
            If gbPrintDoc Then
                sBodyText &= "<div class=""textCenter""><img src=""" & sImageName & """" & "alt=""" & """ width=""" & CInt(lTempImage.Width / lResizedWidth) & """ height=""" & CInt(lTempImage.Height / lResizedWidth) & """ /></div>" & vbCrLf
            Else
                sBodyText &= "<div><img src=""" & sImageName & """class=""center""" & "alt=""" & """ width=""" & CInt(lTempImage.Width / lResizedWidth) & """ height=""" & CInt(lTempImage.Height / lResizedWidth) & """ /></div>" & vbCrLf
            End If
            lTempImage.Dispose()

            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            'Image Caption
            If sCaption <> String.Empty Then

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

    ''' <summary>
    ''' Writes an arrow bullet with a label span followed by a separate data span; it must be inside
    ''' an open bullet list.
    ''' </summary>
    Friend Sub InsertLinkWithLabel(ByVal sColor As String, ByVal sLabel As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & "<span class=""textLabel"">" & sLabel & "</span>" & "<span class=""textData"">" & sText & "</span></li>" & vbCrLf

    End Sub
    ''' <summary>
    ''' The spacer div is appended after the li, still inside the list.
    ''' </summary>
    Friend Sub InsertLinkWithNote(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textLabelRed"">NOTE: </span>" & sText & "</li>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Label and text are concatenated into one textLabel span, so both render with the label
    ''' style.
    ''' </summary>
    Friend Sub InsertBoldLinkWithLabel(ByVal sColor As String, ByVal sLabel As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & "<span class=""textLabel"">" & sLabel & sText & "</span></li>" & vbCrLf

    End Sub
    Friend Sub InsertBoldLink(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow"">" & "<span class=""textLabel"">" & sText & "</span></li>" & vbCrLf

    End Sub


    ''' <summary>
    ''' Writes a full-width row containing one of five divider markup strings, chosen by a static
    ''' counter that keeps its value across calls. The counter is read before it is incremented.
    ''' After a reset the first divider is therefore gsBlueDivider, followed by red, green, gold,
    ''' gray and then blue again.
    ''' </summary>
    Friend Sub InsertHelpImageDivider(ByRef sBodyText As String)
        Static Count As Integer
        Dim sDividerImg As String

        ' Setting gbResetDividerColor restarts the cycle at 0 and clears the flag, so only the
        ' next call resets.
        If gbResetDividerColor = True Then
            Count = 0
            gbResetDividerColor = Not gbResetDividerColor
        End If
        Select Case Count
            Case 0, 5, 10, 15, 20, 25
                sDividerImg = gsBlueDivider
            Case 1, 6, 11, 16, 21, 26
                sDividerImg = gsRedDivider
            Case 2, 7, 12, 17, 22, 27
                sDividerImg = gsGreenDivider
            Case 3, 8, 13, 18, 23, 28
                sDividerImg = gsGoldDivider
            Case 4, 9, 14, 19, 24, 29
                sDividerImg = gsGrayDivider

            ' Counts of 30 and above fall here, so from the 31st divider on every call returns
            ' gsBlueDivider.
            Case Else

                sDividerImg = gsBlueDivider
        End Select

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & sDividerImg & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        Count = Count + 1


    End Sub

    ''' <summary>
    ''' Returns the next arrow colour class prefix for bullet items. Unlike InsertHelpImageDivider,
    ''' the counter is incremented before the Select, so the first value after a reset is 1. That
    ''' gives blue, then green, gold, purple, pink and blue again, and 0 is never matched.
    ''' </summary>
    Friend Function GetArrowColor() As String
        Static Count As Integer

        If gbResetArrowColor = True Then
            Count = 0
            gbResetArrowColor = Not gbResetArrowColor
        End If

        Count = Count + 1

        Select Case Count
            Case 0, 5, 10, 15, 20, 25
                GetArrowColor = "pink"
            Case 1, 6, 11, 16, 21, 26
                GetArrowColor = "blue"
            Case 2, 7, 12, 17, 22, 27
                GetArrowColor = "green"
            Case 3, 8, 13, 18, 23, 28
                GetArrowColor = "gold"
            Case 4, 9, 14, 19, 24, 29
                GetArrowColor = "purple"
            ' From the 30th call after a reset onward, the count exceeds 29 and every item gets
            ' "blue".
            Case Else

                GetArrowColor = "blue"
        End Select

    End Function

End Module
