Imports System.Globalization

''' <summary>
''' Sorts a ListView's items by the text of one column, as numbers, dates or text (frmOpenCAD's
''' column headers). InvertSortOrder flips the direction on each click.
''' </summary>
Friend Class ListViewItemSorterClass
    Implements IComparer

    Friend Enum SortColumnType
        Text = 0
        Number = 1
        DateTime = 2
    End Enum

    Friend Property CultureInfoName As String = ""
    Friend Property Column As Integer = 0
    Friend Property ColumnType As SortColumnType = SortColumnType.Text
    Friend Property CompareMethod As CompareMethod = CompareMethod.Binary
    ''' <summary>When True, text compares only up to the shorter text's length.</summary>
    Friend Property CompareFromLeftToDiff As Boolean = False
    Friend Property Order As SortOrder = SortOrder.None

    Friend Sub InvertSortOrder()
        If Order = SortOrder.Ascending Then Order = SortOrder.Descending Else Order = SortOrder.Ascending
    End Sub

    ''' <summary>
    ''' Number when every item's text in the column reads as a number, date when every one reads as
    ''' a date, text otherwise.
    ''' </summary>
    Friend Function DetectColumnType(ByVal lvw As ListView, ByVal iColumn As Integer) As SortColumnType
        Dim bNumber As Boolean = True
        Dim bDate As Boolean = True
        Dim dNum As Double
        Dim dtValue As Date
        For Each item As ListViewItem In lvw.Items
            Dim sText As String = CellText(item, iColumn)
            If sText = "" Then Continue For
            If Not Double.TryParse(sText, NumberStyles.Any, CultureInfo.CurrentCulture, dNum) Then bNumber = False
            If Not Date.TryParse(sText, dtValue) Then bDate = False
        Next
        If bNumber Then Return SortColumnType.Number
        If bDate Then Return SortColumnType.DateTime
        Return SortColumnType.Text
    End Function

    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = CellText(CType(x, ListViewItem), Column)
        Dim sY As String = CellText(CType(y, ListViewItem), Column)
        Dim iResult As Integer
        Select Case ColumnType
            Case SortColumnType.Number
                Dim dX, dY As Double
                Double.TryParse(sX, NumberStyles.Any, CultureInfo.CurrentCulture, dX)
                Double.TryParse(sY, NumberStyles.Any, CultureInfo.CurrentCulture, dY)
                iResult = dX.CompareTo(dY)
            Case SortColumnType.DateTime
                Dim dtX, dtY As Date
                Date.TryParse(sX, dtX)
                Date.TryParse(sY, dtY)
                iResult = dtX.CompareTo(dtY)
            Case Else
                If CompareFromLeftToDiff Then
                    Dim iLen As Integer = Math.Min(sX.Length, sY.Length)
                    sX = sX.Substring(0, iLen)
                    sY = sY.Substring(0, iLen)
                End If
                iResult = StrComp(sX, sY, CompareMethod)
        End Select
        If Order = SortOrder.Descending Then iResult = -iResult
        Return iResult
    End Function

    Private Shared Function CellText(ByVal item As ListViewItem, ByVal iColumn As Integer) As String
        If iColumn < item.SubItems.Count Then Return item.SubItems(iColumn).Text
        Return ""
    End Function

End Class
