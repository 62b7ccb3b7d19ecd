' Builds the garment style navigation bar from the StyleOptions table in a SQL Server CE database.
' It clears the shared navbarGarments control and creates eleven fixed category groups, all hidden
' at first. Each group is tagged with a garment type number. It then reads styles filtered by the
' global program flag and body type. Each row goes into a group chosen by its GarmentType and by
' the infant and toddler chart flags, and a group becomes visible only once it receives an item.
Imports DevExpress.XtraNavBar
Imports System.Data.SqlServerCe

Module modNavBars

  ''' <summary>
  ''' Reads navbarGarments, gsLibStylesData, udtGlobal.ProgramFlag and BodyType,
  ''' udtShow.ShowAllStyles and the two chart flags, so all of these must be set before calling. Any
  ''' exception goes to GeneralError, which can leave the bar partly filled.
  ''' </summary>
  Friend Sub LoadCatalogStylesNavBar()
    ' <summary>
    ' LoadCatalogStylesNavBar
    ' builds the style group nav bar containing garment style
    ' icons and style names
    ' </summary>
    ' <remarks></remarks>

    ' STYLE OPTIONS NAV bar

    Dim cnSource As New SqlCeConnection(gsLibStylesData)
    Dim sSQL As String
    Dim dtStyles As New DataTable
    Dim dtrStyle As DataRow
    Dim iRecord As Integer
    Dim iGroup As Integer
    Dim iGarmentType As Integer
    Dim bActive As Boolean

    Try

      With modGlobalControls.navbarGarments

        ' Clearing items and groups first makes a repeat call rebuild the bar instead of appending
        ' to it.
        .Items.Clear()
        .Groups.Clear()

        ' create the style category groups
        Dim grpFitGarments As NavBarGroup = .Groups.Add
        Dim grpTops As NavBarGroup = .Groups.Add
        Dim grpDresses As NavBarGroup = .Groups.Add
        Dim grpJackets As NavBarGroup = .Groups.Add
        Dim grpJumpsuit As NavBarGroup = .Groups.Add
        Dim grpPants As NavBarGroup = .Groups.Add
        Dim grpSkirts As NavBarGroup = .Groups.Add
        Dim grpSwimwear As NavBarGroup = .Groups.Add
        Dim grpToddlers As NavBarGroup = .Groups.Add
        Dim grpInfants As NavBarGroup = .Groups.Add
        Dim grpAccessories As NavBarGroup = .Groups.Add
        grpFitGarments.Caption = "Fit Garments"
        grpTops.Caption = "Tops"
        grpDresses.Caption = "Dresses"
        grpJackets.Caption = "Jackets"
        grpJumpsuit.Caption = "Jumpsuits"
        grpPants.Caption = "Pants"
        grpSkirts.Caption = "Skirts"
        grpSwimwear.Caption = "Swimwear"
        grpToddlers.Caption = "Toddlers"
        grpInfants.Caption = "Infants"
        grpAccessories.Caption = "Accessories"

        ' number as garment type
        grpFitGarments.Tag = 1
        ' Tags follow the GarmentType column values. Types 7, 10 and 11 have no group, and infants
        ' use 13 while toddlers use 14.
        grpTops.Tag = 2
        grpDresses.Tag = 3
        grpJackets.Tag = 4
        grpJumpsuit.Tag = 5
        grpPants.Tag = 6
        grpSkirts.Tag = 8
        grpSwimwear.Tag = 12
        grpToddlers.Tag = 14
        grpInfants.Tag = 13
        grpAccessories.Tag = 9

        ' Every group starts hidden, so a category with no matching style never appears.
        For iGroup = 0 To .Groups.Count - 1

          .Groups(iGroup).Visible = False

        Next

        ' LOAD UP THE GARMENT LIBRARIES

        ' Retrieve the active styles if necessary
        sSQL = "SELECT * FROM StyleOptions WHERE ProgramFlag = @ProgramFlag AND BodyType = @BodyType ORDER BY StyleName"
        ' The adapter opens and closes the connection itself during Fill, and the named parameters
        ' keep the filter values out of the SQL text.
        Using dtaUse As New SqlCeDataAdapter(sSQL, cnSource)
        dtaUse.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
        dtaUse.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
        dtaUse.Fill(dtStyles)
        End Using

        For Each dtrStyle In dtStyles.Rows

          dtrStyle = dtStyles.Rows(iRecord)

          iGarmentType = dtrStyle("GarmentType")
          bActive = dtrStyle("Active")

          ' With the infant flag set, only type 13 rows are added, and with the toddler flag set
          ' only type 14. With neither flag, the Select below places the rows. For example, an
          ' infant chart row of type 2 matches no branch and is skipped.
          If gbInfantChart And (iGarmentType = 13) Then

            ' Inactive styles are listed only when ShowAllStyles is on.
            If udtShow.ShowAllStyles Or bActive = True Then

              ' EndUpdate sits in Finally so the update lock stays balanced even if adding the
              ' item throws.
              .BeginUpdate()
              Try
              Dim liStyle As New NavBarItem(dtrStyle("StyleName"))

              ' set if style inactive

              If bActive = False Then
                ' Small image 0 marks an inactive style and 1 an active one, the same in all three
                ' branches.
                liStyle.SmallImageIndex = 0
              Else
                liStyle.SmallImageIndex = 1
              End If

              liStyle.Tag = iGarmentType

              grpInfants.ItemLinks.Add(liStyle)
              ' Large image indexes are 0 to 8 for the standard groups, 9 for infants and 10 for
              ' toddlers.
              grpInfants.LargeImageIndex = 9

              ' set for ability to view group
              grpInfants.Visible = True

              Finally
              .EndUpdate()
              End Try

            End If

          ElseIf gbToddlerChart And (iGarmentType = 14) Then

            If udtShow.ShowAllStyles Or bActive = True Then

              .BeginUpdate()
              Try
              Dim liStyle As New NavBarItem(dtrStyle("StyleName"))

              ' set if style inactive
              If bActive = False Then
                liStyle.SmallImageIndex = 0
              Else
                liStyle.SmallImageIndex = 1
              End If

              liStyle.Tag = iGarmentType

              grpToddlers.ItemLinks.Add(liStyle)
              grpToddlers.LargeImageIndex = 10

              ' set for ability to view group
              grpToddlers.Visible = True

              Finally
              .EndUpdate()
              End Try

            End If

          ElseIf Not (gbToddlerChart) And Not (gbInfantChart) Then

            If udtShow.ShowAllStyles Or bActive = True Then

              .BeginUpdate()
              Try
              Dim liStyle As New NavBarItem(dtrStyle("StyleName"))

              ' set if style inactive
              If bActive = False Then
                liStyle.SmallImageIndex = 0
              Else
                liStyle.SmallImageIndex = 1
              End If

              liStyle.Tag = iGarmentType

              ' A row whose type has no case here, such as 13 or 14, builds an item that is added
              ' to no group.
              Select Case CInt(dtrStyle("GarmentType"))

                Case 1
                  grpFitGarments.ItemLinks.Add(liStyle)
                  grpFitGarments.LargeImageIndex = 0

                  ' set for ability to view group
                  grpFitGarments.Visible = True

                Case 2
                  grpTops.ItemLinks.Add(liStyle)
                  grpTops.LargeImageIndex = 1

                  ' set for ability to view group
                  grpTops.Visible = True

                Case 3
                  grpDresses.ItemLinks.Add(liStyle)
                  grpDresses.LargeImageIndex = 2

                  ' set for ability to view group
                  grpDresses.Visible = True

                Case 4
                  grpJackets.ItemLinks.Add(liStyle)
                  grpJackets.LargeImageIndex = 3

                  ' set for ability to view group
                  grpJackets.Visible = True

                Case 5
                  grpJumpsuit.ItemLinks.Add(liStyle)
                  grpJumpsuit.LargeImageIndex = 4

                  ' set for ability to view group

                  grpJumpsuit.Visible = True

                Case 6
                  grpPants.ItemLinks.Add(liStyle)
                  grpPants.LargeImageIndex = 5

                  ' set for ability to view group
                  grpPants.Visible = True

                Case 8
                  grpSkirts.ItemLinks.Add(liStyle)
                  grpSkirts.LargeImageIndex = 6

                  ' set for ability to view group
                  grpSkirts.Visible = True

                Case 9
                  grpAccessories.ItemLinks.Add(liStyle)
                  grpAccessories.LargeImageIndex = 7

                  ' set for ability to view group
                  grpAccessories.Visible = True

                Case 12
                  grpSwimwear.ItemLinks.Add(liStyle)
                  grpSwimwear.LargeImageIndex = 8

                  ' set for ability to view group
                  grpSwimwear.Visible = True

              End Select

              Finally
              .EndUpdate()
              End Try

            End If

          End If

          iRecord = iRecord + 1

        Next

      End With

    Catch excep As System.Exception

      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, excep)

    Finally

      ' Runs on both success and error, so the table and the connection are released either way.
      dtStyles.Dispose()
      cnSource.Dispose()

    End Try

  End Sub

End Module
