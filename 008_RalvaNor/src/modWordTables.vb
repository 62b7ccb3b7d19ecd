' Helpers for building tables in a rich-edit document through the DevExpress RichEdit API.
' AddTableCells writes a label and a data value into the first two cells of a row and styles each
' inserted range, while the other routines set cell width type, alignment, height, background,
' border color and border style. Every routine except AddTableCells catches its own exceptions and
' passes the current method name to GeneralError, which shows the error report and logs it.
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraRichEdit.API.Native

Module modWordTables
    ''' <summary>
    ''' Holds the last range inserted by AddTableCells; it is shared module state and is overwritten
    ''' on each insertion.
    ''' </summary>
    Dim range As DevExpress.XtraRichEdit.API.Native.DocumentRange = Nothing

    ''' <summary>
    ''' iRowNum is zero-based, and the row must already have at least two cells. Text goes in at the
    ''' start of each cell's range, ahead of any text already there.
    ''' </summary>
    Friend Sub AddTableCells(ByVal table As Table, ByVal iRowNum As Integer, _
                            ByVal sLabelStyle As String, ByVal sDataStyle As String, _
                            ByVal sLabel As String, ByVal sData As String)

        ' The range returned by the insertion spans exactly the new text, so the styles below
        ' affect only that text.
        range = doc.InsertSingleLineText(table.Rows(iRowNum).Cells(0).Range.Start, sLabel)
        SetCharacterStyles(range, sLabelStyle)
        ParagraphAlignmentStyle(range, RichEditAlignment.Left, RichEditParagraphLineSpacing.Single)

        range = doc.InsertSingleLineText(table.Rows(iRowNum).Cells(1).Range.Start, sData)
        SetCharacterStyles(range, sDataStyle)
        ParagraphAlignmentStyle(range, RichEditAlignment.Left, RichEditParagraphLineSpacing.Single)

    End Sub
    ''' <summary>
    ''' Gives the cell a fixed width type, centred vertical alignment, the given height and a
    ''' WhiteSmoke background.
    ''' </summary>
    Friend Sub SetTableHeaderRow(ByVal cell As DevExpress.XtraRichEdit.API.Native.TableCell, ByVal nHeight As Single)
        Try
            cell.PreferredWidthType = Native.WidthType.Fixed
            cell.VerticalAlignment = Native.TableCellVerticalAlignment.Center
            cell.Height = nHeight
            cell.BackgroundColor = System.Drawing.Color.WhiteSmoke

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reflection supplies this method's name, which never equals "get_HardMarginX", so the
            ' full report path in GeneralError is taken.
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uses an automatic width type and the caller's background color, unlike the fixed-width
    ''' header version.
    ''' </summary>
    Friend Sub SetTableCells(ByVal cell As DevExpress.XtraRichEdit.API.Native.TableCell, ByVal nHeight As Single, ByVal BColor As System.Drawing.Color)
        Try
            cell.PreferredWidthType = Native.WidthType.Auto
            cell.VerticalAlignment = Native.TableCellVerticalAlignment.Center
            cell.Height = nHeight
            cell.BackgroundColor = BColor

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first two cells of row 0 get explicit widths; nWidth is applied to the whole table
    ''' unchanged, so it must already be in document units.
    ''' </summary>
    Friend Sub SetColumnWidth(ByVal table As DevExpress.XtraRichEdit.API.Native.Table, ByVal nWidth As Single)
        Try
            table.Rows(0).FirstCell.PreferredWidthType = Native.WidthType.Fixed
            ' InchesToDocumentsF converts to DevExpress document units of 1/300 inch, so 1.5
            ' inches becomes 450.
            table.Rows(0).FirstCell.PreferredWidth = Units.InchesToDocumentsF(1.5)
            table.Item(0, 1).PreferredWidthType = Native.WidthType.Fixed
            table.Item(0, 1).PreferredWidth = Units.InchesToDocumentsF(0.75)
            table.Item(0, 1).HeightType = Native.HeightType.Exact
            ' Combined with the Exact height type, 0.3 inch is 90 document units, and the height
            ' will not grow with the content.
            table.Item(0, 1).Height = Units.InchesToDocumentsF(0.3)
            table.SetPreferredWidth(nWidth, Native.WidthType.Fixed)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets only the width type and the vertical alignment, leaving height and colors as they are.
    ''' </summary>
    Friend Sub SetImageTableCells(ByVal cell As DevExpress.XtraRichEdit.API.Native.TableCell)

        Try
            cell.PreferredWidthType = Native.WidthType.Fixed
            cell.VerticalAlignment = Native.TableCellVerticalAlignment.Center
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Changes only the color of all four borders; the line style is set separately by
    ''' ChangeCellLineStyle.
    ''' </summary>
    Friend Sub ChangeCellBorderColor(ByVal cell As DevExpress.XtraRichEdit.API.Native.TableCell, ByVal BColor As System.Drawing.Color)

        '================================================================
        'sets the border color of a table cell
        '================================================================
        Try
            cell.Borders.Bottom.LineColor = BColor
            cell.Borders.Left.LineColor = BColor
            cell.Borders.Right.LineColor = BColor
            cell.Borders.Top.LineColor = BColor

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub ChangeCellLineStyle(ByVal cell As DevExpress.XtraRichEdit.API.Native.TableCell, iStyle As Integer)

        '================================================================
        'sets the border style of a table cell
        '================================================================
        Try
            ' Only 1 and 5 are recognised. For example, an iStyle of 0, 2 or -1 falls to Case
            ' Else, which removes all four borders.
            Select Case iStyle
                Case 1
                    cell.Borders.Bottom.LineStyle = TableBorderLineStyle.Single
                    cell.Borders.Left.LineStyle = TableBorderLineStyle.Single
                    cell.Borders.Right.LineStyle = TableBorderLineStyle.Single
                    cell.Borders.Top.LineStyle = TableBorderLineStyle.Single

                Case 5
                    cell.Borders.Bottom.LineStyle = TableBorderLineStyle.Dashed
                    cell.Borders.Left.LineStyle = TableBorderLineStyle.Dashed
                    cell.Borders.Right.LineStyle = TableBorderLineStyle.Dashed
                    cell.Borders.Top.LineStyle = TableBorderLineStyle.Dashed

                Case Else
                    cell.Borders.Bottom.LineStyle = TableBorderLineStyle.None
                    cell.Borders.Left.LineStyle = TableBorderLineStyle.None
                    cell.Borders.Right.LineStyle = TableBorderLineStyle.None
                    cell.Borders.Top.LineStyle = TableBorderLineStyle.None
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
