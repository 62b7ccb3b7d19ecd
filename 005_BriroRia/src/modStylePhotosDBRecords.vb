Imports System.IO

''' <summary>
''' Keeps one StylePhotos row per style, holding the three view images in Image1Data, Image2Data and
''' Image3Data. Indexes 1, 2 and 3 stand for FrontView, BackView and SideView in picPhoto,
''' gbUpdateStylePhoto and the columns.
''' </summary>
Module modStylePhotosDBRecords

    ''' <summary>
    ''' The match covers style name, garment type and ProgramFlag. On a database error the result
    ''' stays False, which leads a caller to append a new row.
    ''' </summary>
    Friend Function CheckForStylePhotos() As Boolean

        ' *********************************************************************************************
        ' * This function will check to see if a Style Photo Record exists in the database for the
        ' * specified Style Name as defined in the udtStyle.StyleName string variable.
        ' *
        ' * Returns True if record is found, False if not
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsPhotosData)
        Dim strSelect As String
        Dim dTable As New DataTable

        CheckForStylePhotos = False

        Try
            strSelect = "SELECT * FROM StylePhotos WHERE StyleName = @StyleName" &
                        " AND GarmentType = " & giGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim Adapter As New SqlServerCe.SqlCeDataAdapter(strSelect, dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            Adapter.Fill(dTable)

            ' If the table has 0 records, that means no style photos were found
            ' Return false so the record can be appended
            If dTable.Rows.Count > 0 Then
                CheckForStylePhotos = True
            End If
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            dTable.Dispose()
            dbConnection.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' The appended row carries only its key of style name, garment type and ProgramFlag, so every
    ''' image column starts null.
    ''' </summary>
    Friend Sub SaveStylePhotos()

        ' *********************************************************************************************
        ' * This procedure will save the name of the photo files selected for all three images
        ' * by appending an empty record to the database.  The record values will be updated by the
        ' * call to UpdateStylePhotos.
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsPhotosData)
        Dim cmdToExecute As New SqlServerCe.SqlCeCommand
        Dim strInsert As String

        Try
            ' Associate the Insert command with the open connection.
            cmdToExecute.Connection = dbConnection

            ' Open the connection.
            dbConnection.Open()

            strInsert = "INSERT INTO StylePhotos(StyleName, GarmentType, ProgramFlag) VALUES (@StyleName, " & giGarmentType & ", " & udtGlobal.ProgramFlag & ")"

            ' Execute the Append SQL command.
            cmdToExecute.CommandText = strInsert
            cmdToExecute.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmdToExecute.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            dbConnection.Close()
        End Try

        ' Images are written only when the form flag is frmCatalog. From anywhere else the new row
        ' keeps null image columns until UpdateStylePhotos is called separately.
        If gsFormFlag = "frmCatalog" Then
            UpdateStylePhotos() ' Update the Photos only when called from the catalog
        End If

    End Sub

    Friend Sub UpdateStylePhotos()

        ' *********************************************************************************************
        ' * This procedure will check to see if any style photos have been changed.
        ' * If so, if a new photo was added, the file
        ' * will be saved to the Summary Folder/Photos and the database will be updated as well
        ' * If the image was changed to null (deleted),
        ' * then the record is removed from the database.  If no changes were made, then no action
        ' * is taken.
        ' *********************************************************************************************

        Dim sReportFolder As String = ""
        Dim sTemplate As String = ""

        ' Get the Report Folder using the Summary setting for this garment type
        GetReportsFilePath("Summary", sReportFolder, sTemplate)
        ' The path is built by plain concatenation, so the report folder must already end with a
        ' path separator. The result has the form report folder, garment type name, then \Photos\.
        Dim sStylePhotoFolder As String = sReportFolder & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try
            ' Photo # 1
            If gbUpdateStylePhoto(1) = True Then ' If the photo was changed
                ' And evaluates both operands, so FileInUse is called even when FrontView is
                ' empty. When the file is in use the photo is skipped, but its flag is still
                ' cleared below, so that change is not retried.
                If picPhoto(1).Image IsNot Nothing Then 'and we have a photo in the box, need to save photo
                    ' Check first if anything has been selected
                    If udtStyle.FrontView <> "" And FileInUse(sStylePhotoFolder & udtStyle.FrontView) = False Then
                        ' Photo not in use and an image is selected, save photo to file and db
                        picPhoto(1).Image.Save(System.IO.Path.GetFullPath(sStylePhotoFolder & udtStyle.FrontView), System.Drawing.Imaging.ImageFormat.Png)
                        ' The image is always written as PNG, whatever extension the view name
                        ' has. The file is saved first, so an exception from Save stops the
                        ' database copy.
                        SaveStyleImageToDB("Image1Data", udtStyle.FrontView)
                    End If
                Else
                    ' Photo was deleted, remove photo data from database
                    DeleteStyleImageFromDB("Image1Data")
                End If
            End If

            ' Photo # 2
            If gbUpdateStylePhoto(2) = True Then ' If the photo was changed
                ' Same rules as photo 1, for the back view.
                If picPhoto(2).Image IsNot Nothing Then 'and we have a photo in the box, need to save photo
                    ' Check first if anything has been selected
                    If udtStyle.BackView <> "" And FileInUse(sStylePhotoFolder & udtStyle.BackView) = False Then
                        ' Photo not in use and an image is selected, save photo to file and db
                        picPhoto(2).Image.Save(System.IO.Path.GetFullPath(sStylePhotoFolder & udtStyle.BackView), System.Drawing.Imaging.ImageFormat.Png)
                        SaveStyleImageToDB("Image2Data", udtStyle.BackView)
                    End If
                Else
                    ' Photo was deleted, remove photo data from database
                    DeleteStyleImageFromDB("Image2Data")
                End If
            End If

            ' Photo #3
            If gbUpdateStylePhoto(3) = True Then ' If the photo was changed
                ' Same rules as photo 1, for the side view.
                If picPhoto(3).Image IsNot Nothing Then 'and we have a photo in the box, need to save photo
                    ' Check first if anything has been selected
                    If udtStyle.SideView <> "" And FileInUse(sStylePhotoFolder & udtStyle.SideView) = False Then
                        ' Photo not in use and an image is selected, save photo to file and db
                        picPhoto(3).Image.Save(System.IO.Path.GetFullPath(sStylePhotoFolder & udtStyle.SideView), System.Drawing.Imaging.ImageFormat.Png)
                        SaveStyleImageToDB("Image3Data", udtStyle.SideView)
                    End If
                Else
                    ' Photo was deleted, remove photo data from database
                    DeleteStyleImageFromDB("Image3Data")
                End If
            End If

            ' Reset flags to false
            gbUpdateStylePhoto(1) = False
            gbUpdateStylePhoto(2) = False
            gbUpdateStylePhoto(3) = False

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' An exception skips the flag reset, so all three flags stay set and the next call
            ' handles every changed photo again, including any already saved.
            GeneralErrorNoDialog(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' The database image takes precedence, and the file in the Photos folder is read only when
    ''' that image column is null. With no matching row nothing is loaded and the picture boxes are
    ''' left as they were.
    ''' </summary>
    Friend Sub LoadStylePhotos()

        ' *********************************************************************************************
        ' * This procedure looks up the Photo Database record corresponding to
        ' * the current Style Name defined in the udtStyle.StyleName variable and
        ' * attempts to load each photo. All three are attemped to load, they will be blank
        ' * if not set yet.
        ' * It is assumed that the record exists in the database.
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsPhotosData)
        Dim strSelect As String
        Dim dRow As DataRow
        Dim dTable As New DataTable
        Dim sReportsFolder As String = ""
        Dim sTemplate As String = ""
        Dim sStyleImageFolder As String

        ' Get the Report Folder using the Summary setting for this garment type
        GetReportsFilePath("Summary", sReportsFolder, sTemplate)
        sStyleImageFolder = sReportsFolder & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try

            ' This lookup matches style name, garment type and ProgramFlag, and reads
            ' the first row returned.
            strSelect = "SELECT * FROM StylePhotos WHERE StyleName = @StyleName" &
                        " AND GarmentType = " & giGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag
            Dim Adapter As New SqlServerCe.SqlCeDataAdapter(strSelect, dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            Adapter.Fill(dTable)

            ' If the table has 0 records, that means no style photos were found
            If dTable.Rows.Count <> 0 Then

                ' Only one record will be found, assign each field to a variable

                dRow = dTable.Rows(0)

                ' Photo #1
                If Not DBNull.Value.Equals(dRow.Item("Image1Data")) Then
                    LoadStyleImageFromDB("Image1Data", 1)
                Else
                    ' Image Not found in the database, try to load from file
                    If udtStyle.FrontView <> "" And File.Exists(sStyleImageFolder & udtStyle.FrontView) = True Then
                        ' An empty view name is skipped, and a file missing from the Photos folder
                        ' leaves that picture box unchanged.
                        LoadStyleImageFromFile((sStyleImageFolder & udtStyle.FrontView), 1)
                    End If
                End If

                ' Photo #2
                If Not DBNull.Value.Equals(dRow.Item("Image2Data")) Then
                    LoadStyleImageFromDB("Image2Data", 2)
                Else
                    ' Image Not found in the database, try to load from file
                    If udtStyle.BackView <> "" And File.Exists(sStyleImageFolder & udtStyle.BackView) = True Then
                        LoadStyleImageFromFile((sStyleImageFolder & udtStyle.BackView), 2)
                    End If
                End If

                ' Photo #3
                If Not DBNull.Value.Equals(dRow.Item("Image3Data")) Then
                    LoadStyleImageFromDB("Image3Data", 3)
                Else
                    ' Image Not found in the database, try to load from file
                    If udtStyle.SideView <> "" And File.Exists(sStyleImageFolder & udtStyle.SideView) = True Then
                        LoadStyleImageFromFile((sStyleImageFolder & udtStyle.SideView), 3)
                    End If
                End If

            End If

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)

        Finally
            dTable.Dispose()
            dbConnection.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Rows for every ProgramFlag are removed, since only style name and garment type are matched.
    ''' Photo files already written to the Photos folder are left on disk.
    ''' </summary>
    Friend Sub DeleteStylePhotos()

        ' *********************************************************************************************
        ' * This procedure will delete the Style Photos record from the database specified in
        ' * the udtStyle.StyleName variable and the giGarmentType value of this style
        ' *
        ' *********************************************************************************************

        Dim dbConnection As New SqlServerCe.SqlCeConnection(gsPhotosData)
        Dim cmdToExecute As New SqlServerCe.SqlCeCommand
        Dim strDelete As String

        Try
            ' Associate the Delete command with the open connection.
            cmdToExecute.Connection = dbConnection

            ' Open the connection.
            dbConnection.Open()

            strDelete = "DELETE FROM StylePhotos WHERE StyleName = @StyleName" &
                        " AND GarmentType = " & giGarmentType

            cmdToExecute.CommandText = strDelete
            cmdToExecute.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmdToExecute.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)

        Finally
            dbConnection.Dispose()
        End Try

    End Sub
End Module
