' Rebuilds the garment navigation bar from the StyleOptions rows that match the current program
' flag and body type. Eleven groups are created in a fixed order and hidden; each style row
' becomes an item placed in the group picked by its GarmentType, and a group becomes visible only
' once it receives an item. Inactive styles appear only when udtShow.ShowAllStyles is set, and
' they get a different small icon. Errors go to GeneralError, and the DataTable and connection are
' disposed either way.
Imports DevExpress.XtraNavBar
Imports System.Data.SqlServerCe

Module modNavBars
    Friend Sub LoadCatalogStylesNavBar()
        Dim conTemp As New SqlCeConnection(gsLibStylesData)
        Dim sStyles As String
        Dim StyleTable As New DataTable

        Dim StyleRow As DataRow
        Dim i As Integer
        Dim bActive As Boolean
        Dim iGarmentType As Integer
        Dim GroupHeader As NavBarGroup
        Dim GroupBlouses As NavBarGroup
        Dim GroupDresses As NavBarGroup
        Dim GroupJackets As NavBarGroup
        Dim GroupJumpsuits As NavBarGroup
        Dim GroupPants As NavBarGroup
        Dim GroupSheaths As NavBarGroup
        Dim GroupSkirts As NavBarGroup
        Dim GroupAccessories As NavBarGroup
        Dim GroupHistoric As NavBarGroup
        Dim GroupCollections As NavBarGroup
        Try
            ' Clearing items and groups first means a repeated call rebuilds the bar rather than
            ' appending a second set of entries.
            navbarGarments.Items.Clear()
            navbarGarments.Groups.Clear()
            '*******************************************************************
            GroupHeader = navbarGarments.Groups.Add
            GroupBlouses = navbarGarments.Groups.Add
            GroupDresses = navbarGarments.Groups.Add
            GroupJackets = navbarGarments.Groups.Add
            GroupJumpsuits = navbarGarments.Groups.Add
            GroupPants = navbarGarments.Groups.Add
            GroupSheaths = navbarGarments.Groups.Add
            GroupSkirts = navbarGarments.Groups.Add
            GroupAccessories = navbarGarments.Groups.Add
            GroupHistoric = navbarGarments.Groups.Add
            GroupCollections = navbarGarments.Groups.Add

            GroupHeader.Caption = "Fit Garments"
            GroupBlouses.Caption = "Blouses"
            GroupDresses.Caption = "Dresses"
            GroupJackets.Caption = "Jackets"
            GroupJumpsuits.Caption = "Jumpsuits"
            GroupPants.Caption = "Pants"
            GroupSheaths.Caption = "Sheaths"
            GroupSkirts.Caption = "Skirts"
            GroupAccessories.Caption = "Accessories"
            GroupHistoric.Caption = "Historic"
            GroupCollections.Caption = "Collections"

            ' Tags record the GarmentType each group stands for, except Collections, which is
            ' tagged 15 while the Select Case fills it from types 16, 18, 19 and 20.
            GroupHeader.Tag = 1
            GroupBlouses.Tag = 2
            GroupDresses.Tag = 3
            GroupJackets.Tag = 4
            GroupJumpsuits.Tag = 5
            GroupPants.Tag = 6
            GroupSheaths.Tag = 7
            GroupSkirts.Tag = 8
            GroupAccessories.Tag = 9
            GroupHistoric.Tag = 14
            GroupCollections.Tag = 15

            ' All groups start hidden; the Select Case below reveals only those that receive at
            ' least one style, so empty categories never show.
            For j As Integer = 0 To navbarGarments.Groups.Count - 1
                navbarGarments.Groups(j).Visible = False
            Next
            ' Parameters carry the global program flag and body type into the query; ORDER BY
            ' StyleName means items are added, and so listed, alphabetically within each group.
            sStyles = "SELECT * FROM StyleOptions WHERE ProgramFlag = @ProgramFlag AND BodyType = @BodyType ORDER BY StyleName"
            Dim ad As New SqlCeDataAdapter(sStyles, conTemp)
            ad.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            ad.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ad.Fill(StyleTable)
            ad.Dispose()

            For Each StyleRow In StyleTable.Rows
                ' i advances in step with the loop, so this reassigns the row that is already
                ' current.
                StyleRow = StyleTable.Rows(i)
                bActive = CBool(StyleRow("Active"))
                ' Inactive rows pass only when ShowAllStyles is on; active rows always pass.
                If udtShow.ShowAllStyles = True Or bActive = True Then
                    ' BeginUpdate and EndUpdate bracket each item, and the Finally keeps them
                    ' paired even if a cast below throws.
                    navbarGarments.BeginUpdate()
                    Try
                    Dim navItem As New DevExpress.XtraNavBar.NavBarItem(CStr(StyleRow("StyleName")))
                    ' CStr and CInt throw on DBNull; the exception leaves the loop for the outer
                    ' Catch, so the remaining rows are not added.
                    iGarmentType = CInt(StyleRow("GarmentType"))
                    navItem.Tag = iGarmentType
                    If bActive = False Then
                        ' Small image 0 marks an inactive style and 1 an active one, so with
                        ' ShowAllStyles set the two can be told apart.
                        navItem.SmallImageIndex = 0
                    Else
                        navItem.SmallImageIndex = 1
                    End If

                    ' Each case links the item into one group, sets that group's large image and
                    ' makes it visible. A GarmentType matching no case, such as 10 or 15, builds
                    ' an item that is linked nowhere, so that style does not appear.
                    Select Case iGarmentType
                        Case 1
                            'Header
                            GroupHeader.ItemLinks.Add(navItem)
                            GroupHeader.LargeImageIndex = 0
                            GroupHeader.Visible = True
                        Case 2
                            'Blouses
                            GroupBlouses.ItemLinks.Add(navItem)
                            GroupBlouses.LargeImageIndex = 1
                            GroupBlouses.Visible = True
                        Case 3
                            'Dresses
                            GroupDresses.ItemLinks.Add(navItem)
                            GroupDresses.LargeImageIndex = 2
                            GroupDresses.Visible = True
                        Case 4
                            'Jackets
                            GroupJackets.ItemLinks.Add(navItem)
                            GroupJackets.LargeImageIndex = 3
                            GroupJackets.Visible = True
                        Case 5
                            'Jumpsuits
                            GroupJumpsuits.ItemLinks.Add(navItem)
                            GroupJumpsuits.LargeImageIndex = 4
                            GroupJumpsuits.Visible = True
                        Case 6
                            'Pants
                            GroupPants.ItemLinks.Add(navItem)
                            GroupPants.LargeImageIndex = 5
                            GroupPants.Visible = True
                        Case 7
                            'Sheaths
                            GroupSheaths.ItemLinks.Add(navItem)
                            GroupSheaths.LargeImageIndex = 6
                            GroupSheaths.Visible = True
                        Case 8
                            'Skirts
                            GroupSkirts.ItemLinks.Add(navItem)
                            GroupSkirts.LargeImageIndex = 7
                            GroupSkirts.Visible = True
                        Case 9
                            'Accessories
                            GroupAccessories.ItemLinks.Add(navItem)
                            GroupAccessories.LargeImageIndex = 8
                            GroupAccessories.Visible = True
                        Case 14
                            'Historic
                            GroupHistoric.ItemLinks.Add(navItem)
                            GroupHistoric.LargeImageIndex = 9
                            GroupHistoric.Visible = True
                        ' Four GarmentType values share the one Collections group; 16 is the value
                        ' modFieldUpdate rewrites to 14, which moves those styles to Historic.
                        Case 16, 18, 19, 20
                            'Collections
                            GroupCollections.ItemLinks.Add(navItem)
                            GroupCollections.LargeImageIndex = 10
                            GroupCollections.Visible = True
                    End Select
                    Finally
                    navbarGarments.EndUpdate()
                    End Try
                End If
                i += 1
            Next

        Catch ex As Exception
            Dim sProc As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            ' Runs after success or failure; the adapter was already disposed right after Fill.
            StyleTable.Dispose()
            conTemp.Dispose()

        End Try
    End Sub
End Module
