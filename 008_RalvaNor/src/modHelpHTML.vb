''' <summary>
''' Appends help-page table rows to a string the caller owns and passes ByRef. Each sub writes a
''' complete row except BeginHelpRow and EndHelpRow, which bracket content the caller adds between
''' them. Rows use a single cell with no colspan, except the note and the centered line, which span
''' three columns. When gbPrintDoc is set, extra spacer divs pad headings and notes for printed
''' output. The footer writes a table of its own, so it belongs after the content table has been
''' closed.
''' </summary>
Module modHelpHTML

    ''' <summary>
    ''' A spacer div always follows the heading, in both screen and print mode.
    ''' </summary>
    Friend Sub InsertHelpHeading(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHelpHeading"">" & sLabel & "</div>" & vbNewLine
        sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    Friend Sub InsertHelpSubHeading(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHelpSubHeading"">" & sLabel & "</div>" & vbNewLine
        sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Writes a row holding only a non-breaking space, to separate blocks.
    ''' </summary>
    Friend Sub InsertBlankRow(ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' sColor is inserted as raw markup, so callers pass a divider string such as gsBlueDivider
    ''' rather than a colour name.
    ''' </summary>
    Friend Sub InsertImageDividerRow(sColor As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & sColor & vbNewLine
        sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Leaves the row and cell open. The caller appends content and then calls EndHelpRow, or calls
    ''' EndHTMLTableHTML to close the table as well.
    ''' </summary>
    Friend Sub BeginHelpRow(ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine

    End Sub

    Friend Sub EndHelpRow(ByRef sBodyText As String)

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' In print mode, spacer divs go both above and below the heading.
    ''' </summary>
    Friend Sub InsertHelpH1(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "<h1>" & sLabel & "</h1>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    Friend Sub InsertHelpH2(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "<h2>" & sLabel & "</h2>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' H3 and H4 get a print spacer only below the heading, unlike H1 and H2, which are padded on
    ''' both sides.
    ''' </summary>
    Friend Sub InsertHelpH3(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<h3>" & sLabel & "</h3>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    Friend Sub InsertHelpH4(sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<h4>" & sLabel & "</h4>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    Friend Sub InsertHelpRow(sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHelpBody"">" & sText & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' The note spans three columns and starts with a dark red bold NOTE: prefix.
    ''' </summary>
    Friend Sub InsertHelpNoteHTML(sNote As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHelpBody""><span class=""txt-dkredbold"">NOTE: </span>" & sNote & "</div>" & vbNewLine
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>" & "&nbsp;" & "</div>" & vbNewLine
        End If

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Opens and closes its own table, so it should follow EndHTMLTableHTML and come before
    ''' EndHTMLDoc. The gray divider above the notice is inserted as markup.
    ''' </summary>
    Friend Sub InsertHelpFooterHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "<table>" & vbNewLine
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & gsGrayDivider & vbNewLine
        sBodyText = sBodyText & "<div class=""textFooter"">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbNewLine
        sBodyText = sBodyText & "<div class=""textFooter"">without the express written consent of BrivoMex Software, Inc.</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine
        sBodyText = sBodyText & "</table>" & vbNewLine

    End Sub

    ''' <summary>
    ''' Reuses the textHeader class from the table title row for a single line of text.
    ''' </summary>
    Friend Sub InsertCenteredLineHTML(sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & "<div class=""textHeader"">" & sText & "</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

    End Sub

End Module
