' Rebuilds the garment navigation bar from the style library database, showing one group per
' garment type and one item per style. Seven fixed groups are created and hidden, and then
' StyleOptions rows that match the current ProgramFlag and BodyType are read in StyleName order.
' Each row that is active, or any row when all styles are being shown, becomes an item that is
' routed by its GarmentType into a group. That group is then made visible. Any exception is passed
' to GeneralError.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraNavBar
Module modNavBars
    Friend Sub LoadCatalogStylesNavBar()

        Dim conLibStyles As New SqlCeConnection(gsLibStylesData)

        Dim sSQL As String = ""
        Dim dtblCatalog As New DataTable
        Dim dr As DataRow
        Dim iRow As Integer
        Dim bActive As Boolean
        Dim i As Integer

        Dim groupFitGarments As NavBarGroup
        Dim groupTops As NavBarGroup
        Dim groupDresses As NavBarGroup
        Dim groupJumpsuits As NavBarGroup
        Dim groupPants As NavBarGroup
        Dim groupSkirts As NavBarGroup
        Dim groupAccessories As NavBarGroup

        Try
            ' Clearing both items and groups means each call rebuilds the bar from scratch instead
            ' of adding to an earlier load.
            navbarGarments.Items.Clear()
            navbarGarments.Groups.Clear()

            ' The order of these Add calls sets the order in which the groups appear on the bar.
            groupFitGarments = navbarGarments.Groups.Add
            groupTops = navbarGarments.Groups.Add
            groupDresses = navbarGarments.Groups.Add
            groupJumpsuits = navbarGarments.Groups.Add
            groupPants = navbarGarments.Groups.Add
            groupSkirts = navbarGarments.Groups.Add
            groupAccessories = navbarGarments.Groups.Add
            groupFitGarments.Caption = "Fit Garments"
            groupTops.Caption = "Tops/Jackets"
            groupDresses.Caption = "Dresses"
            groupJumpsuits.Caption = "Jumpsuits"
            groupPants.Caption = "Pants"
            groupSkirts.Caption = "Skirts"
            groupAccessories.Caption = "Accessories"

            ' Each Tag holds the GarmentType code that the Select Case below routes into that
            ' group; codes 4 and 7 have no group.
            groupFitGarments.Tag = 1
            groupTops.Tag = 2
            groupDresses.Tag = 3
            groupJumpsuits.Tag = 5
            groupPants.Tag = 6
            groupSkirts.Tag = 8
            groupAccessories.Tag = 9

            ' Groups start hidden and are shown only when a style is added to them, so a garment
            ' type with no matching rows never appears.
            For i = 0 To navbarGarments.Groups.Count - 1
                navbarGarments.Groups(i).Visible = False
            Next i

            'Create .NET DataAdapter object
            sSQL = "SELECT * FROM StyleOptions WHERE ProgramFlag = @ProgramFlag AND BodyType = @BodyType ORDER BY StyleName"
            Dim CatalogAdapter As New SqlCeDataAdapter(sSQL, conLibStyles)
            ' The values are bound as parameters rather than joined into the SQL text.
            CatalogAdapter.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            CatalogAdapter.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)

            ' Fill opens and closes the connection itself, so the connection is never opened
            ' explicitly here.
            CatalogAdapter.Fill(dtblCatalog)
            CatalogAdapter.Dispose()

            For Each dr In dtblCatalog.Rows
                ' iRow advances for every row, shown or skipped, so Rows(iRow) is the same row the
                ' loop already holds.
                dr = dtblCatalog.Rows(iRow)

                bActive = dr("Active")

                ' Inactive styles are listed only when ShowAllStyles is set, and they get small
                ' image 0 while active ones get 1.
                If udtShow.ShowAllStyles Or bActive Then
                    navbarGarments.BeginUpdate()
                    Try
                    Dim navItem As New NavBarItem(dr("StyleName"))
                    Dim iGarmentType As Integer = dr("GarmentType")
                    If bActive = False Then
                        navItem.SmallImageIndex = 0
                    Else
                        navItem.SmallImageIndex = 1
                    End If
                    navItem.Tag = iGarmentType
                    ' A GarmentType outside these seven codes creates an item that is linked to no
                    ' group, so it is not shown.
                    Select Case iGarmentType
                        Case 1
                            groupFitGarments.ItemLinks.Add(navItem)
                            groupFitGarments.LargeImageIndex = 0
                            groupFitGarments.Visible = True
                        Case 2
                            groupTops.ItemLinks.Add(navItem)
                            groupTops.LargeImageIndex = 1
                            groupTops.Visible = True
                        Case 3
                            groupDresses.ItemLinks.Add(navItem)
                            groupDresses.LargeImageIndex = 2
                            groupDresses.Visible = True
                        Case 5
                            groupJumpsuits.ItemLinks.Add(navItem)
                            groupJumpsuits.LargeImageIndex = 3
                            groupJumpsuits.Visible = True
                        Case 6
                            groupPants.ItemLinks.Add(navItem)
                            groupPants.LargeImageIndex = 4
                            groupPants.Visible = True
                        Case 8
                            groupSkirts.ItemLinks.Add(navItem)
                            groupSkirts.LargeImageIndex = 5
                            groupSkirts.Visible = True
                        Case 9
                            groupAccessories.ItemLinks.Add(navItem)
                            groupAccessories.LargeImageIndex = 6
                            groupAccessories.Visible = True
                    End Select
                    Finally
                    ' Finally keeps EndUpdate paired with BeginUpdate even when converting a row's
                    ' fields throws.
                    navbarGarments.EndUpdate()
                    End Try
                End If
                iRow = iRow + 1
            Next
        Catch ex As Exception
            ' A failure on any row, such as a null Active or GarmentType, ends the whole load here
            ' and leaves the groups filled so far in place.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Both disposals run whether the load finished or failed.
            dtblCatalog.Dispose()
            conLibStyles.Dispose()
        End Try
    End Sub
End Module
