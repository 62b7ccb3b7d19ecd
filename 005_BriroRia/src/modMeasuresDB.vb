' Reads, writes and deletes measurement charts in the SQL Server Compact "Charts" table, moving
' values between table rows and the shared udtMeas record and filling frmMeasure.lstCharts. A
' chart row is identified by its ChartName together with the current udtGlobal.BodyType and
' udtMeas.ChartType, and every query below matches on that three-part key. SaveMeasurementChart
' inserts a bare row holding only the key and then relies on UpdateMeasurementChart to write every
' other column and any changed photos. UpdateMeasurementChart and DeleteMeasurementRecord both
' finish by rebuilding the chart list, so the list reflects the table after each change.
Imports System.Data.SqlServerCe
Imports System.Globalization
Imports System.IO
Imports System.Reflection

Module modMeasuresDB

    ''' <summary>
    ''' Lists only the charts whose Units, BodyType and ChartType match the current global settings,
    ''' clearing the list first so repeated calls do not duplicate entries.
    ''' </summary>
    Friend Sub LoadMeasurementChartListBox()

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim tblGarments As New DataTable
        Dim rs As DataRow
        Dim iRow As Integer = 0

        'load the list box with the charts based on their units of measure
        Try

            'SQL string to get all charts
            sSQL = "SELECT * FROM Charts"

            'set the adapter and rowset
            Dim adpGarments As New SqlCeDataAdapter(sSQL, cnnDatabase)
            ' The adapter opens and closes the connection itself during Fill, which is why this
            ' method never calls Open or Close.
            adpGarments.Fill(tblGarments)

            'clear the list box
            frmMeasure.lstCharts.Items.Clear()

            'load the list box with the correct charts
            For Each rs In tblGarments.Rows

                ' iRow rises by one on each pass, so this reassignment picks the same row the For
                ' Each already supplied.
                rs = tblGarments.Rows(iRow)

                ' Rows with a null Units value are skipped, but a null BodyType, ChartType or
                ' ChartActive on a matching row makes CInt or CBool throw, and the handler then
                ' abandons the remaining rows.
                If DBNull.Value.Equals(rs("Units")) = False Then
                    If CInt(rs("Units")) = udtGlobal.iUnits Then
                        If CInt(rs("BodyType")) = udtGlobal.BodyType Then
                            If CInt(rs("ChartType")) = udtMeas.ChartType Then
                                ' When ShowAllCharts is False every matching chart is added, with
                                ' 1 as the second argument for an active chart and 0 for an
                                ' inactive one; when it is True only active charts are added.
                                If udtShow.ShowAllCharts = False Then
                                    If CBool(rs("ChartActive")) = True Then
                                        frmMeasure.lstCharts.Items.Add(CStr(rs("ChartName")), 1)
                                    Else
                                        frmMeasure.lstCharts.Items.Add(CStr(rs("ChartName")), 0)
                                    End If
                                Else
                                    If CBool(rs("ChartActive")) = True Then
                                        frmMeasure.lstCharts.Items.Add(CStr(rs("ChartName")), 1)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' This counter must stay in step with the For Each so that the Rows(iRow) lookup
                ' above returns the current row.
                iRow += 1

            Next

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralError(sProcName, ex)

        Finally

            ' Only the table is disposed; the adapter and connection are left to go out of scope.
            tblGarments.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches the current chart key. It also returns False when
    ''' the query fails, because the result is set to False before the Try and is only changed after
    ''' a successful Fill.
    ''' </summary>
    Friend Function CheckforMeasurementRecord() As Boolean

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim tblGarments As New DataTable

        CheckforMeasurementRecord = False

        Try

            'SQL string to find the chart by name, body type and chart type
            sSQL = "SELECT * FROM Charts WHERE ChartName = @ChartName" _
                   & " AND BodyType = " & udtGlobal.BodyType _
                   & " AND ChartType = " & udtMeas.ChartType

            'set the adapter and rowset
            Dim adpGarments As New SqlCeDataAdapter(sSQL, cnnDatabase)
            ' A Nothing chart name is sent as an empty string, so that case searches for a chart
            ' with a blank name rather than failing on a null parameter.
            adpGarments.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            adpGarments.Fill(tblGarments)

            If tblGarments.Rows.Count = 0 Then
                CheckforMeasurementRecord = False
            Else
                CheckforMeasurementRecord = True
            End If

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralError(sProcName, ex)

        Finally

            tblGarments.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Copies the first row matching the current chart key into udtMeas, then sets the infant,
    ''' toddler and child flags from udtMeas.Age.
    ''' </summary>
    Friend Sub LoadMeasurementChart()

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim tblGarments As New DataTable
        Dim rsGarments As DataRow

        Try

            sSQL = "SELECT * FROM Charts WHERE ChartName = @ChartName" _
                   & " AND BodyType = " & udtGlobal.BodyType & " AND ChartType = " _
                   & udtMeas.ChartType

            Dim adpGarments As New SqlCeDataAdapter(sSQL, cnnDatabase)
            adpGarments.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            adpGarments.Fill(tblGarments)

            ' With no matching row, udtMeas keeps its earlier values and gbChartLoadedFlag is left
            ' unchanged, but the age flags below are still recalculated from the existing Age.
            If tblGarments.Rows.Count <> 0 Then

                ' Each column is copied only when it is not null, so a null column leaves the
                ' udtMeas field holding whatever the previously loaded chart set.
                rsGarments = tblGarments.Rows(0)

                'load the answers into the udtMeas parameter
                If DBNull.Value.Equals(rsGarments("Chest")) = False Then _
                    udtMeas.ChestCir = CDbl(rsGarments("Chest"))

                If DBNull.Value.Equals(rsGarments("Cb")) = False Then _
                    udtMeas.Cb = CDbl(rsGarments("Cb"))

                If DBNull.Value.Equals(rsGarments("BWidth")) = False Then _
                    udtMeas.BWidth = CDbl(rsGarments("BWidth"))

                If DBNull.Value.Equals(rsGarments("BSlope")) = False Then _
                    udtMeas.BSlope = CDbl(rsGarments("BSlope"))

                If DBNull.Value.Equals(rsGarments("Neck")) = False Then _
                    udtMeas.NeckCir = CDbl(rsGarments("Neck"))

                If DBNull.Value.Equals(rsGarments("Waist")) = False Then _
                    udtMeas.WaistCir = CDbl(rsGarments("Waist"))

                If DBNull.Value.Equals(rsGarments("Hip")) = False Then _
                    udtMeas.HipCir = CDbl(rsGarments("Hip"))

                If DBNull.Value.Equals(rsGarments("CrotchLength")) = False Then _
                    udtMeas.CrotchLength = CDbl(rsGarments("CrotchLength"))

                If DBNull.Value.Equals(rsGarments("ShWrist")) = False Then _
                    udtMeas.ShWrist = CDbl(rsGarments("ShWrist"))

                If DBNull.Value.Equals(rsGarments("Bicep")) = False Then _
                    udtMeas.Bicep = CDbl(rsGarments("Bicep"))

                If DBNull.Value.Equals(rsGarments("Height")) = False Then _
                    udtMeas.Height = CDbl(rsGarments("Height"))

                ' Age is kept as text because the age classification below compares it with labels
                ' such as "6 mo" and "3T".
                If DBNull.Value.Equals(rsGarments("Age")) = False Then _
                    udtMeas.Age = rsGarments("Age").ToString

                If DBNull.Value.Equals(rsGarments("BustDepth")) = False Then _
                    udtMeas.BustDepth = CDbl(rsGarments("BustDepth"))

                If DBNull.Value.Equals(rsGarments("BustPt")) = False Then _
                    udtMeas.BustPoint = CDbl(rsGarments("BustPt"))

                If DBNull.Value.Equals(rsGarments("BraSize")) = False Then _
                    udtMeas.BraCupSize = rsGarments("BraSize").ToString

                If DBNull.Value.Equals(rsGarments("BraBustCir")) = False Then _
                    udtMeas.BraBustCir = CDbl(rsGarments("BraBustCir"))

                If DBNull.Value.Equals(rsGarments("BraBustPt")) = False Then _
                    udtMeas.BraBustPt = CDbl(rsGarments("BraBustPt"))

                If DBNull.Value.Equals(rsGarments("BustCurve")) = False Then _
                    udtMeas.BustCurve = CDbl(rsGarments("BustCurve"))

                If DBNull.Value.Equals(rsGarments("BustMound")) = False Then _
                    udtMeas.BustMound = CDbl(rsGarments("BustMound"))

                If DBNull.Value.Equals(rsGarments("BustRadius")) = False Then _
                    udtMeas.BustRadius = CDbl(rsGarments("BustRadius"))

                If DBNull.Value.Equals(rsGarments("Photo1")) = False Then _
                    udtMeas.Photo1 = rsGarments("Photo1").ToString

                If DBNull.Value.Equals(rsGarments("Photo2")) = False Then _
                    udtMeas.Photo2 = rsGarments("Photo2").ToString

                If DBNull.Value.Equals(rsGarments("Photo3")) = False Then _
                    udtMeas.Photo3 = rsGarments("Photo3").ToString

                If DBNull.Value.Equals(rsGarments("Notes")) = False Then _
                    udtMeas.Notes = rsGarments("Notes").ToString

                ' DateEntered is stored as text here and is sent back as a text parameter when the
                ' chart is updated.
                If DBNull.Value.Equals(rsGarments("DateEntered")) = False Then _
                    udtMeas.DateEntered = rsGarments("DateEntered").ToString

                If DBNull.Value.Equals(rsGarments("ChartActive")) = False Then _
                    udtMeas.ChartActive = CBool(rsGarments("ChartActive"))

                If DBNull.Value.Equals(rsGarments("Units")) = False Then _
                    udtMeas.Units = CInt(rsGarments("Units"))

                'set the chart loaded global flag
                gbChartLoadedFlag = True

            End If

            ' The three flags are set so that exactly one is True. For example, "12 mo" gives
            ' infant, "3 T" gives toddler, and any value in neither list, such as "8" or an empty
            ' Age, gives child.
            Select Case udtMeas.Age
                Case "0 mo", "3 mo", "6 mo", "9 mo", "12 mo", "18 mo"
                    gbInfantChart = True
                    gbToddlerChart = False
                    gbChildChart = False
                Case "2T", "3T", "4T", "2 T", "3 T", "4 T"
                    gbInfantChart = False
                    gbToddlerChart = True
                    gbChildChart = False
                Case Else
                    gbChildChart = True
                    gbToddlerChart = False
                    gbInfantChart = False
            End Select

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralError(sProcName, ex)

        Finally

            tblGarments.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Creates a row holding only the chart key and then calls UpdateMeasurementChart to fill in
    ''' the measurements, units, active state, text fields and photos.
    ''' </summary>
    Friend Sub SaveMeasurementChart()

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim cmdSaveChartName As New SqlCeCommand
        Dim sSQL As String

        Try

            cmdSaveChartName.Connection = cnnDatabase
            cnnDatabase.Open()
            ' BodyType and ChartType are concatenated into the SQL as numbers, while only the name
            ' is passed as a parameter.
            sSQL = "INSERT INTO Charts(ChartName, BodyType, ChartType) VALUES (@ChartName, " _
                   & udtGlobal.BodyType & ", " & udtMeas.ChartType & ")"

            cmdSaveChartName.CommandText = sSQL
            cmdSaveChartName.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' The insert must complete before the update runs, because the UPDATE only changes
            ' existing rows and would match nothing without this row.
            cmdSaveChartName.ExecuteNonQuery()

            'now update it
            UpdateMeasurementChart()

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralErrorNoDialog(sProcName, ex)

        Finally

            ' Errors here go to GeneralErrorNoDialog, unlike the other methods in this module; a
            ' failure inside the nested UpdateMeasurementChart is still handled by that method's
            ' own GeneralError.
            cnnDatabase.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Writes every udtMeas field to the row with the current chart key, saves or removes photos
    ''' for slots marked as changed, and then rebuilds the chart list. The photo folder is worked
    ''' out before the Try, so an exception thrown while building that path is not caught here.
    ''' </summary>
    Friend Sub UpdateMeasurementChart()

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim cmdUpdateMeasurementPattern As New SqlCeCommand
        Dim sSQL As String, sPhotoDir As String
        Dim sReportsDir As String = ""
        Dim sPictureDir As String = ""

        'set base reports directory
        GetReportsFilePath("Chart", sReportsDir, sPictureDir)

        'set photo directory
        sPhotoDir = sReportsDir & GetGarmentTypeName(giGarmentType) & "\Photos\"

        Try

            cmdUpdateMeasurementPattern.Connection = cnnDatabase
            ' Each double is formatted with the invariant culture so a value such as 36.5 is
            ' written as "36.5" rather than "36,5", which would break the comma-separated SET
            ' list. ChartActive is written as the quoted text of the Boolean, "True" or "False".
            cnnDatabase.Open()

            'SQL string that updates the Measurement Table
            sSQL = "UPDATE Charts SET Chest = " & udtMeas.ChestCir.ToString(CultureInfo.InvariantCulture) & " ,Cb = " & udtMeas.Cb.ToString(CultureInfo.InvariantCulture) & " ,BWidth = " & udtMeas.BWidth.ToString(CultureInfo.InvariantCulture) & " ,BSlope = " & udtMeas.BSlope.ToString(CultureInfo.InvariantCulture) & " ,Neck = " & udtMeas.NeckCir.ToString(CultureInfo.InvariantCulture) & " ,Waist = " & udtMeas.WaistCir.ToString(CultureInfo.InvariantCulture) & " ,Hip = " & udtMeas.HipCir.ToString(CultureInfo.InvariantCulture) & " ,CrotchLength = " & udtMeas.CrotchLength.ToString(CultureInfo.InvariantCulture) & " ,ShWrist = " & udtMeas.ShWrist.ToString(CultureInfo.InvariantCulture) & " ,Bicep = " & udtMeas.Bicep.ToString(CultureInfo.InvariantCulture) & " ,Height = " & udtMeas.Height.ToString(CultureInfo.InvariantCulture) & ", Age = @Age ,BustDepth = " & udtMeas.BustDepth.ToString(CultureInfo.InvariantCulture) & " ,BustPt = " & udtMeas.BustPoint.ToString(CultureInfo.InvariantCulture) & " ,BraSize = @BraSize ,BraBustCir = " & udtMeas.BraBustCir.ToString(CultureInfo.InvariantCulture) & " ,BraBustPt = " & udtMeas.BraBustPt.ToString(CultureInfo.InvariantCulture) & " ,BustMound = " & udtMeas.BustMound.ToString(CultureInfo.InvariantCulture) & " ,BustCurve = " & udtMeas.BustCurve.ToString(CultureInfo.InvariantCulture) & " ,BustRadius = " & udtMeas.BustRadius.ToString(CultureInfo.InvariantCulture) & " ,Units = " _
                   & udtMeas.Units & " ,DateEntered = @DateEntered ,ChartActive = '" _
                   & udtMeas.ChartActive & "' ,Photo1 = @Photo1 ,Photo2 = @Photo2" _
                   & " ,Photo3 = @Photo3 ,Notes = @Notes" _
                   & " WHERE ChartName = @ChartName AND BodyType = " _
                   & udtGlobal.BodyType & " AND ChartType = " & udtMeas.ChartType

            cmdUpdateMeasurementPattern.CommandText = sSQL
            ' Every text field falls back to an empty string when it is Nothing, so the row
            ' receives blank text rather than a null parameter.
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@Age", If(udtMeas.Age, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@BraSize", If(udtMeas.BraCupSize, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@DateEntered", If(udtMeas.DateEntered, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@Photo1", If(udtMeas.Photo1, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@Photo2", If(udtMeas.Photo2, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@Photo3", If(udtMeas.Photo3, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@Notes", If(udtMeas.Notes, ""))
            cmdUpdateMeasurementPattern.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            ' An UPDATE that matches no row changes nothing and raises no error, so the photo
            ' handling below still runs.
            cmdUpdateMeasurementPattern.ExecuteNonQuery()

            'Save the pictures if they have changed
            If gbUpdateMeasPhoto(1) = True Then
                'check if photo is new
                If picMeasPhoto(1).Image IsNot Nothing Then
                    'save the bitmap file to the specified folder
                    If udtMeas.Photo1 <> "" And FileInUse(sPhotoDir & udtMeas.Photo1) = False Then
                        ' The image is written as a PNG file named by udtMeas.Photo1 in the
                        ' garment photo folder, and then stored in the Image1Data column. Both
                        ' steps are skipped when the name is empty or FileInUse reports the file
                        ' as busy.
                        picMeasPhoto(1).Image.Save(sPhotoDir & udtMeas.Photo1, Imaging.ImageFormat.Png)
                        'save image to database
                        SaveMeasImageToDB("Image1Data", udtMeas.Photo1)
                    End If
                Else
                    ' A changed slot whose picture box now holds no image is treated as a removal,
                    ' so only the stored database image is deleted.
                    DeleteMeasImageFromDB("Image1Data")
                End If
            End If

            If gbUpdateMeasPhoto(2) = True Then
                'check if photo is new
                If picMeasPhoto(2).Image IsNot Nothing Then
                    'save the bitmap file to the specified folder
                    If udtMeas.Photo2 <> "" And FileInUse(sPhotoDir & udtMeas.Photo2) = False Then
                        picMeasPhoto(2).Image.Save(sPhotoDir & udtMeas.Photo2, Imaging.ImageFormat.Png)
                        'save image to database
                        SaveMeasImageToDB("Image2Data", udtMeas.Photo2)
                    End If
                Else
                    DeleteMeasImageFromDB("Image2Data")
                End If
            End If

            If gbUpdateMeasPhoto(3) = True Then
                'check if photo is new
                If picMeasPhoto(3).Image IsNot Nothing Then
                    'save the bitmap file to the specified folder
                    If udtMeas.Photo3 <> "" And FileInUse(sPhotoDir & udtMeas.Photo3) = False Then
                        picMeasPhoto(3).Image.Save(sPhotoDir & udtMeas.Photo3, Imaging.ImageFormat.Png)
                        'save image to database
                        SaveMeasImageToDB("Image3Data", udtMeas.Photo3)
                    End If
                Else
                    DeleteMeasImageFromDB("Image3Data")
                End If
            End If

            ' The change flags are cleared only after all three slots are processed; if an
            ' exception is thrown earlier they keep their values.
            gbUpdateMeasPhoto(1) = False
            gbUpdateMeasPhoto(2) = False
            gbUpdateMeasPhoto(3) = False

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralError(sProcName, ex)

        Finally

            ' The list reload after the Finally runs whether or not the update succeeded, so the
            ' list always shows the table's current state.
            cnnDatabase.Close()

        End Try

        'reload the listbox
        LoadMeasurementChartListBox()

    End Sub

    ''' <summary>
    ''' Deletes every row with the current chart key and then rebuilds the list. Photo files and
    ''' udtMeas are left unchanged.
    ''' </summary>
    Friend Sub DeleteMeasurementRecord()

        Dim cnnDatabase As New SqlCeConnection(gsStylesData)
        Dim cmdDelete As New SqlCeCommand
        Dim sSQL As String

        Try

            cmdDelete.Connection = cnnDatabase
            cnnDatabase.Open()
            ' Matching on all three key parts removes only the chart for the current body type and
            ' chart type, even if another chart with the same name exists under a different key.
            sSQL = "DELETE FROM Charts WHERE ChartName = @ChartName AND BodyType = " _
                   & udtGlobal.BodyType & " AND ChartType = " & udtMeas.ChartType

            cmdDelete.CommandText = sSQL
            cmdDelete.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
            cmdDelete.ExecuteNonQuery()

        Catch ex As Exception

            'procedure error handler
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            'call general error handler
            GeneralError(sProcName, ex)

        Finally

            ' The list is reloaded after the Finally, so it is refreshed even when the delete
            ' fails.
            cnnDatabase.Close()

        End Try

        'refresh the listbox
        LoadMeasurementChartListBox()

    End Sub

    ''' <summary>
    ''' Clears each udtMeas photo name whose expected file is missing from
    ''' gsSystemPath\Charts\Photos. For a chart named "Ann" it looks for Ann_Photo1.png,
    ''' Ann_Photo2.png and Ann_Photo3.png.
    ''' </summary>
    Friend Sub CheckForMeasurementPhotos(sChartName As String)

        Dim sPhotoDir As String
        Dim sPhotoName As String

        'get the directory for photos
        sPhotoDir = gsSystemPath & "\Charts\Photos\"

        'look for the first photo
        sPhotoName = sChartName & "_Photo1" & ".png"
        ' A name is only ever cleared here, never filled in, so an existing file leaves the
        ' current udtMeas value unchanged even if that value names a different file.
        If File.Exists(sPhotoDir & sPhotoName) = False Then
            udtMeas.Photo1 = ""
        End If
        'look for the second photo
        sPhotoName = sChartName & "_Photo2" & ".png"
        If File.Exists(sPhotoDir & sPhotoName) = False Then
            udtMeas.Photo2 = ""
        End If
        'look for the third photo
        sPhotoName = sChartName & "_Photo3" & ".png"
        If File.Exists(sPhotoDir & sPhotoName) = False Then
            udtMeas.Photo3 = ""
        End If

    End Sub

End Module
