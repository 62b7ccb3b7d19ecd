' Fills the garment nav bar with styles from the StyleOptions table, filtered by the current
' program flag and body type and sorted by name. A row becomes an item when it is active, or when
' all styles are to be shown. Only garment type 1 items are linked into the "Fit Garments" group,
' which shows once it holds an item. Errors go to GeneralError, and the table and connection are
' disposed either way.
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe
Imports DevExpress.XtraNavBar

Module modNavBars

    Friend Sub LoadCatalogStylesNavBar()
        Dim Conn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRow As Integer
        Dim bActiveStyle As Boolean
        Dim iStyleGarment As Integer
        Dim grpGarmentBasics As NavBarGroup
        Dim da As SqlCeDataAdapter
        Dim i As Integer

        Try
            navbarGarments.Items.Clear()

            'garment type 1 essential garments
            grpGarmentBasics = navbarGarments.Groups.Add
            grpGarmentBasics.Caption = "Fit Garments"

            ' Hides every group, including the one just added; a group is shown again only when an
            ' item is linked into it, so an empty result leaves all groups hidden.
            For i = 0 To navbarGarments.Groups.Count - 1
                navbarGarments.Groups.Item(i).Visible = False
            Next

            sSQL = "SELECT * FROM StyleOptions WHERE ProgramFlag = " & udtGlobal.ProgramFlag &
                " AND BodyType = " & udtGlobal.BodyType & " ORDER BY StyleName"
            da = New SqlCeDataAdapter(sSQL, Conn)
            da.Fill(dt)
            da.Dispose()

            For Each dr In dt.Rows
                ' iRow advances once per row, so this picks the same row the loop already holds.
                dr = dt.Rows(iRow)
                bActiveStyle = CBool(dr.Item("Active"))
                If udtShow.ShowAllStyles Or bActiveStyle Then
                    navbarGarments.BeginUpdate()

                    Dim itmGarTemp As New NavBarItem(CStr(dr.Item("StyleName")))
                    iStyleGarment = CInt(dr.Item("GarmentType"))

                    ' Image index 0 marks an inactive style and 1 an active one; inactive rows
                    ' only get here when ShowAllStyles is set.
                    If bActiveStyle = False Then
                        itmGarTemp.SmallImageIndex = 0
                    Else
                        itmGarTemp.SmallImageIndex = 1
                    End If
                    itmGarTemp.Tag = iStyleGarment
                    ' Items of any other garment type are built and tagged but linked into no
                    ' group.
                    Select Case iStyleGarment
                        Case 1
                            grpGarmentBasics.ItemLinks.Add(itmGarTemp)
                            grpGarmentBasics.LargeImageIndex = 0
                            grpGarmentBasics.Visible = True
                    End Select
                    navbarGarments.EndUpdate()
                End If
                iRow = iRow + 1
            Next dr

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            dt.Dispose()
            Conn.Dispose()
        End Try
    End Sub

End Module
