''' <summary>
''' Writes help-page rows into the caller's ByRef string, in the same way as the builders in
''' modHTML. Most helpers append one complete table row, so they must be called while a table opened
''' elsewhere is still open. BeginHelpRow and EndHelpRow instead split a row so the caller can place
''' its own content between them. gbPrintDoc adds extra spacer divs around headings and notes, and
''' the footer writes a separate table of its own after the body content.
''' </summary>
Module modHelpHTML
    ''' <summary>
    ''' Heading and sub-heading rows use a single cell without colspan and always end with a spacer
    ''' div, whatever the value of gbPrintDoc.
    ''' </summary>
    Friend Sub InsertHelpHeading(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHelpHeading"">" & sLabel & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpSubHeading(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHelpSubHeading"">" & sLabel & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Adds a row whose only content is a non-breaking-space div, giving vertical space between
    ''' rows.
    ''' </summary>
    Friend Sub InsertBlankRow(ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' sColor is written as raw markup, not as a class name, so callers pass complete divider
    ''' markup, as InsertHelpFooterHTML does with gsGrayDivider.
    ''' </summary>
    Friend Sub InsertImageDividerRow(ByVal sColor As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & sColor & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Opens a row and cell for free content; the caller appends its content and must close them
    ''' with EndHelpRow.
    ''' </summary>
    Friend Sub BeginHelpRow(ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf

    End Sub
    Friend Sub EndHelpRow(ByRef sBodyText As String)

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub

    ''' <summary>
    ''' In print mode H1 and H2 get spacer divs both before and after the heading, while H3 and H4
    ''' get one only after it.
    ''' </summary>
    Friend Sub InsertHelpH1(ByVal sLabel As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "<h1>" & sLabel & "</h1>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpH2(ByVal sLabel As String, ByRef sBodyText As String)
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<h2>" & sLabel & "</h2>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
    End Sub
    Friend Sub InsertHelpH3(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<h3>" & sLabel & "</h3>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpH4(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<h4>" & sLabel & "</h4>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub




    ''' <summary>
    ''' sText is inserted as is, so it can carry inline markup.
    ''' </summary>
    Friend Sub InsertHelpRow(ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHelpBody"">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Unlike most help rows, this cell spans three columns, matching the rows produced in modHTML.
    ''' </summary>
    Friend Sub InsertHelpNoteHTML(ByVal sNote As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHelpBody""><span class=""txt-dkredbold"">NOTE: </span>" & sNote & "</div>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpFooterHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & gsGrayDivider & vbCrLf
        sBodyText = sBodyText & "<div class=""textFooter"">" & "Copyright: 1995-Present GarleZo, Inc.  All rights reserved." & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textFooter"">without the express written consent of GarleZo, Inc.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "</table>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Uses the textHeader class that InsertTableHeadingHTML uses for titles, but adds only a row
    ''' and does not open a new table.
    ''' </summary>
    Friend Sub InsertCenteredLineHTML(ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub

End Module
