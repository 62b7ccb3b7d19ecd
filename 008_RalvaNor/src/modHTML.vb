' Builds HTML pages by appending markup to a string the caller owns and passes ByRef, so a page is
' assembled by calling these subs in document order on one buffer. The Create and Insert...Heading
' subs leave a table, row, cell or list open, and the matching End sub must follow to close them.
' Nothing here checks that open and close calls balance. Module-level flags shared with the rest
' of the program steer the output: gbPrintDoc adds spacer divs and narrows images, while
' gbResetArrowColor and gbResetDividerColor restart colour cycles kept in Static counters. Text
' arguments are inserted as is, so they may carry their own markup.
Imports System.IO

Module modHTML

    ''' <summary>
    ''' Opens a row, a cell spanning sColSpan columns and an ordered list, and leaves all three open
    ''' for AppendNumberedListItemHTML until EndNumberedListRowHTML closes them. When bStepLabel is
    ''' False, a blank spacer div goes above the list.
    ''' </summary>
    Friend Sub CreateNumberedListRowHTML(bStepLabel As Boolean, sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine

        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbNewLine

        If bStepLabel = False Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "<ol>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Closes the list, cell and row opened by CreateNumberedListRowHTML. In print mode a spacer
    ''' div is written between the closed cell and the row end.
    ''' </summary>
    Friend Sub EndNumberedListRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</ol>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine

        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Opens a row, a cell and a list-body bullet list. Items come from the AppendBulletItem and
    ''' Insert...Link subs, and EndBulletListRowHTML closes all three.
    ''' </summary>
    Friend Sub CreateBulletListRowHTML(sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine

        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbNewLine
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbNewLine

    End Sub

    ''' <summary>
    ''' Works like CreateBulletListRowHTML but adds the customIndent class to the list.
    ''' </summary>
    Friend Sub CreateIndentedBulletListRowHTML(sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine

        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbNewLine
        sBodyText = sBodyText & "<ul class=""list-body customIndent"">" & vbNewLine

    End Sub

    ''' <summary>
    ''' Closes a list opened by either bullet-row opener.
    ''' </summary>
    Friend Sub EndBulletListRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</ul>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine

        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Raising this flag makes the next GetArrowColor call restart its cycle, so each bullet
        ' list begins with the same colour sequence.
        gbResetArrowColor = True

    End Sub

    Friend Sub AppendNumberedListItemHTML(sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li>" & sText & "</li>" & vbNewLine

    End Sub

    ''' <summary>
    ''' The item class is sColor followed by "-arrow", so a value from GetArrowColor such as "green"
    ''' gives the class green-arrow.
    ''' </summary>
    Friend Sub AppendBulletItemHTMLArrow(sColor As String, sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textListBody"">" & sText & "</span></li>" & vbNewLine

    End Sub

    Friend Sub AppendBulletItemHTMLArrowIndented(sColor As String, sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class="" ident-left-20 " & sColor & "-arrow""><span class=""textListBody"">" & sText & "</span></li>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Writes the doctype, a head with title, meta tags and stylesheet link, and then opens body.
    ''' EndHTMLDoc closes body and html.
    ''' </summary>
    Friend Sub InsertHTMLHeadHTML(sTitle As String, sCSS As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<!doctype html>" & vbNewLine

        sBodyText = sBodyText & "<html>" & vbNewLine

        sBodyText = sBodyText & "<head>" & vbNewLine
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbNewLine
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        sBodyText = sBodyText & "<link href=""" & sCSS & """ rel=""stylesheet"" style type=""text/css"" />" & vbNewLine
        sBodyText = sBodyText & "</head>" & vbNewLine

        sBodyText = sBodyText & "<body>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Opens a table and writes a title row, leaving the table open for the rows that follow. The
    ''' divider markup is written only when sDivider is not empty.
    ''' </summary>
    Friend Sub InsertTableHeadingHTML(sTitle As String, sDivider As String, sColSpan As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<table>" & vbNewLine
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""" & sColSpan & """>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHeader"">" & sTitle & "</div>" & vbNewLine
        If sDivider <> String.Empty Then
            sBodyText = sBodyText & sDivider & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Writes the same head as InsertHTMLHeadHTML, then opens a table directly, with no title row.
    ''' </summary>
    Friend Sub InsertArticleTableHeadingHTML(sTitle As String, sCSS As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<!doctype html>" & vbNewLine
        sBodyText = sBodyText & "<html>" & vbNewLine

        sBodyText = sBodyText & "<head>" & vbNewLine
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbNewLine
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        sBodyText = sBodyText & "<link href=""" & sCSS & """ rel=""stylesheet"" style type=""text/css"" />" & vbNewLine
        sBodyText = sBodyText & "</head>" & vbNewLine

        sBodyText = sBodyText & "<body>" & vbNewLine

        sBodyText = sBodyText & "<table>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Closes a cell and row that the caller left open, for example with BeginHelpRow, and then
    ''' closes the table.
    ''' </summary>
    Friend Sub EndHTMLTableHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine
        sBodyText = sBodyText & "</table>"

    End Sub

    Friend Sub EndHTMLDoc(ByRef sBodyText As String)

        sBodyText = sBodyText & "</body>"
        sBodyText = sBodyText & "</html>"

    End Sub

    ''' <summary>
    ''' Adds a three-column row with the logo image under gsSystemPath. If the file does not exist,
    ''' nothing is written.
    ''' </summary>
    Friend Sub PlaceLogoImageHTML(ByRef sBodyText As String)

        Dim iRatio As Double = 1
        Dim sFile As String = gsSystemPath & "\Help\Images\misc\WGLogo.png"

        If File.Exists(sFile) Then
            Dim image As Bitmap = New Bitmap(sFile)

            ' The ratio works out to width/700. A 1400x300 image gets (700/700)+1 = 2 and is
            ' emitted at 700x150, while images 700 wide or less keep their size.
            If image.Width > 700 Then
                iRatio = (image.Width - 700) / 700 + 1
            End If

            sBodyText = sBodyText & "<tr>" & vbNewLine
            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
            sBodyText = sBodyText & "<div>" & "<img src=" & """" & sFile & """" & "alt=""" & """" & " width=""" & CInt(image.Width / iRatio) & """" & " height=""" & CInt(image.Height / iRatio) & """" & " />" & "</div>" & vbNewLine
            ' The bitmap is only read for its size. Disposing it releases its hold on the image
            ' file.
            image.Dispose()
            sBodyText = sBodyText & "</td>" & vbNewLine
            sBodyText = sBodyText & "</tr>" & vbNewLine
        End If

    End Sub

    ''' <summary>
    ''' For an existing image, writes a blank spacer row, a row with the scaled image and an
    ''' optional caption row. A missing file writes nothing, not even the caption.
    ''' </summary>
    Friend Sub PlaceArticleImageBelow(ByRef sBodyText As String, sImageName As String, sCaption As String)

        Dim iRatio As Double = 1
        Dim iWidth As Integer = 700
        ' Print output caps images at 600 pixels wide instead of 700.
        If gbPrintDoc Then
            iWidth = 600
        End If

        If File.Exists(sImageName) Then
            Dim image As Bitmap = New Bitmap(sImageName)

            sBodyText = sBodyText & "<tr>" & vbNewLine
            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
            sBodyText = sBodyText & "<br />" & vbNewLine
            sBodyText = sBodyText & "</td>" & vbNewLine
            sBodyText = sBodyText & "</tr>" & vbNewLine

            ' This uses the same rule as the logo. With iWidth 600, an image 1800 wide gets
            ' (1200/600)+1 = 3 and is emitted 600 wide, with its height divided by 3.
            If image.Width > iWidth Then
                iRatio = ((image.Width - iWidth) / iWidth) + 1
            End If

            sBodyText = sBodyText & "<tr>" & vbNewLine
            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine

            ' Print output centres the image through a textCenter div, while screen output puts a
            ' center class on the img tag.
            If gbPrintDoc Then
                sBodyText = sBodyText & "<div class=""textCenter"">" & "<img src=" & """" & sImageName & """" & "alt=""" & """" & " width=""" & CInt(image.Width / iRatio) & """" & " height=""" & CInt(image.Height / iRatio) & """" & " />" & "</div>" & vbNewLine
            Else
                sBodyText = sBodyText & "<div>" & "<img src=" & """" & sImageName & """" & "class=""" & "center" & """" & "alt=""" & """" & " width=""" & CInt(image.Width / iRatio) & """" & " height=""" & CInt(image.Height / iRatio) & """" & " />" & "</div>" & vbNewLine
            End If
            image.Dispose()

            sBodyText = sBodyText & "</td>" & vbNewLine
            sBodyText = sBodyText & "</tr>" & vbNewLine

            ' The caption row, padded by line breaks, is written only when a caption is given.
            If sCaption <> String.Empty Then
                sBodyText = sBodyText & "<tr>" & vbNewLine
                sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                sBodyText = sBodyText & "<br />" & vbNewLine
                sBodyText = sBodyText & "<div class=""textCaption"">" & sCaption & "</div>" & vbNewLine
                sBodyText = sBodyText & "<br />" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "</tr>" & vbNewLine
            End If
        End If

    End Sub

    ''' <summary>
    ''' The label and the text go in separate spans, while InsertBoldLinkWithLabel puts both inside
    ''' one textLabel span.
    ''' </summary>
    Friend Sub InsertLinkWithLabel(sColor As String, sLabel As String, sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textLabel"">" & sLabel & "</span><span class=""textData"">" & sText & "</span></li>" & vbNewLine

    End Sub

    Friend Sub InsertLinkWithNote(sColor As String, sText As String, ByRef sBodyText As String)

        ' A spacer div is appended right after the item, inside the open list.
        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textLabelRed"">NOTE: </span>" & sText & "</li>" & vbNewLine
        sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine

    End Sub

    Friend Sub InsertBoldLinkWithLabel(sColor As String, sLabel As String, sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textLabel"">" & sLabel & sText & "</span></li>" & vbNewLine

    End Sub

    Friend Sub InsertBoldLink(sColor As String, sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<li class=""" & sColor & "-arrow""><span class=""textLabel"">" & sText & "</span></li>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Wraps the next divider in a three-column row. The divider cycles through blue, red, green,
    ''' gold and gray using the Static counter iDivider, which survives between calls until
    ''' gbResetDividerColor clears it.
    ''' </summary>
    Friend Sub InsertHelpImageDivider(ByRef sBodyText As String)

        Static iDivider As Integer
        Dim sLine As String

        If gbResetDividerColor Then
            iDivider = 0
            gbResetDividerColor = False
        End If

        ' The counter is read before it is incremented, so the first divider after a reset is
        ' blue. From 30 onward, Case Else gives blue every time.
        Select Case iDivider
            Case 0, 5, 10, 15, 20, 25
                sLine = gsBlueDivider
            Case 1, 6, 11, 16, 21, 26
                sLine = gsRedDivider
            Case 2, 7, 12, 17, 22, 27
                sLine = gsGreenDivider
            Case 3, 8, 13, 18, 23, 28
                sLine = gsGoldDivider
            Case 4, 9, 14, 19, 24, 29
                sLine = gsGrayDivider
            Case Else
                sLine = gsBlueDivider
        End Select

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & sLine & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        iDivider = iDivider + 1

    End Sub

    ''' <summary>
    ''' Returns the next arrow colour name for the "-arrow" list classes. It keeps its place in a
    ''' Static counter that gbResetArrowColor, set by EndBulletListRowHTML, sends back to zero.
    ''' </summary>
    Friend Function GetArrowColor() As String

        Static iColor As Integer

        If gbResetArrowColor Then
            iColor = 0
            gbResetArrowColor = False
        End If

        ' The increment happens before the Select, so after a reset the order is blue (1), green,
        ' gold, purple, pink (5), then blue (6) again. Any count above 29 returns blue.
        iColor = iColor + 1

        Select Case iColor
            Case 0, 5, 10, 15, 20, 25
                Return "pink"
            Case 1, 6, 11, 16, 21, 26
                Return "blue"
            Case 2, 7, 12, 17, 22, 27
                Return "green"
            Case 3, 8, 13, 18, 23, 28
                Return "gold"
            Case 4, 9, 14, 19, 24, 29
                Return "purple"
            Case Else
                Return "blue"
        End Select

    End Function

End Module
