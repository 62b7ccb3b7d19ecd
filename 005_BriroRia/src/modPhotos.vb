' Shows a chosen photo in a picture box, writes a copy of it no wider than 240 pixels into a
' destination folder, and moves photo bytes between files and two SQL Server CE tables: Charts for
' measurement images and StylePhotos for style images. OpenPhoto and OpenMeasPhoto load and
' display the image, work out the target size and pass it to resizeImage, which chooses the
' encoder from the destination file's extension. The Save routines read a file from a fixed folder
' into the column named by sField, the Delete routines set that column to null, and
' LoadStyleImageFromDB reads it back into picPhoto. Rows are picked by the globals
' udtMeas.ChartName, udtStyle.StyleName, giGarmentType and udtGlobal, so these must be set before
' any call.
Imports System.IO
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D

Module modPhotos
    ''' <summary>
    ''' Full destination path of the most recent resizeImage call; each call overwrites it.
    ''' </summary>
    Dim fName As String
    ''' <summary>
    ''' Source image loaded by the most recent resizeImage call; each call replaces it.
    ''' </summary>
    Dim iSourceImage As Bitmap

    Friend Sub OpenPhoto(ByVal senderTag As Integer, destFolder As String, destFileName As String, ByVal sFileName As String)

        ' Any failure, such as a missing or unreadable file, is passed to GeneralError, so the
        ' caller gets no signal that it failed.
        Try

            ' Load photo
            picPhoto(senderTag).Load(System.IO.Path.GetFullPath(sFileName))

            ' Picturebox size mode
            picPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom

            ' Bitmap
            Dim bm As Bitmap = New Bitmap(System.IO.Path.GetFullPath(sFileName))

            Dim width, height As Integer

            ' Resize image?
            If bm.Width > 240 Then

                width = 240
                ' "/" is floating division and the assignment rounds to Integer, which keeps the
                ' aspect ratio: a 1000 x 333 image gives 333 * 0.24 = 79.92, so the copy is 240 x
                ' 80.
                height = bm.Height * (240 / bm.Width)

                resizeImage(sFileName, destFolder, destFileName, width, height)

            Else

                ' Don't resize 
                width = bm.Width
                height = bm.Height

                ' A narrow image still goes through resizeImage at its own size, so a copy is
                ' written in the format of the destination extension.
                resizeImage(sFileName, destFolder, destFileName, width, height)

            End If

        Catch ex As Exception

            ' The method's own name is passed to GeneralError along with the exception.
            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same steps as OpenPhoto, except that the photo is shown in picMeasPhoto rather than
    ''' picPhoto.
    ''' </summary>
    Friend Sub OpenMeasPhoto(ByVal senderTag As Integer, destFolder As String, destFileName As String, ByVal sFileName As String)

        Try

            ' Load photo
            picMeasPhoto(senderTag).Load(System.IO.Path.GetFullPath(sFileName))

            ' Picturebox size mode
            picMeasPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom

            ' Bitmap
            Dim bm As Bitmap = New Bitmap(System.IO.Path.GetFullPath(sFileName))

            Dim width, height As Integer

            ' Resize image?
            If bm.Width > 240 Then

                width = 240
                height = bm.Height * (240 / bm.Width)

                resizeImage(sFileName, destFolder, destFileName, width, height)

            Else

                ' Don't resize 
                width = bm.Width
                height = bm.Height

                resizeImage(sFileName, destFolder, destFileName, width, height)

            End If

        Catch ex As Exception

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, ex)

        End Try

    End Sub


    ''' <summary>
    ''' destFolder and destFileName are joined with no separator added, so destFolder must end with
    ''' one. If the folder does not exist, nothing is written and no error is raised.
    ''' </summary>
    Private Sub resizeImage(ByVal sourceFileName As String, destFolder As String, destFileName As String, ByVal x As Integer, ByVal y As Integer)

        Dim photoResizer As New Photo

        Try

            If System.IO.Directory.Exists(destFolder) Then

                fName = System.IO.Path.GetFullPath(destFolder + destFileName)
                iSourceImage = System.Drawing.Image.FromFile(System.IO.Path.GetFullPath(sourceFileName))

                ' jpg is matched in lower or upper case, but gif, bmp and png only in lower case.
                ' Any other extension writes nothing.
                If fName.EndsWith(".jpg") Or fName.EndsWith(".jpeg") Or fName.EndsWith(".JPG") Or fName.EndsWith(".JPEG") Then
                    ' If FileInUse reports the destination as in use, the copy is skipped without
                    ' any message.
                    If FileInUse(fName) = False Then photoResizer.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, System.Drawing.Imaging.ImageFormat.Jpeg)

                ElseIf fName.EndsWith(".gif") Then
                    If FileInUse(fName) = False Then photoResizer.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, System.Drawing.Imaging.ImageFormat.Gif)

                ElseIf fName.EndsWith(".bmp") Then
                    If FileInUse(fName) = False Then photoResizer.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, System.Drawing.Imaging.ImageFormat.Bmp)

                ElseIf fName.EndsWith(".png") Then
                    If FileInUse(fName) = False Then photoResizer.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, System.Drawing.Imaging.ImageFormat.Png)

                End If

            End If

        Catch ex As Exception

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, ex)

        End Try

    End Sub

    Friend Sub SaveMeasImageToDB(ByVal sField As String, sImage As String)
        Try
            ' Source files are always read from the Charts\Photos folder under gsSystemPath.
            Dim strLibPath As String = gsSystemPath + "\Charts\Photos\"
            Dim fCompleteName As String = strLibPath + sImage

            ' A missing file means no update is run and no error is reported.
            If File.Exists(fCompleteName) Then

                Dim sqlConnection As New SqlCeConnection(gsLibStylesData)

                Dim cmd As SqlCeCommand = New SqlCeCommand(
                    "UPDATE Charts SET " + sField + " = @Image1Data WHERE ChartName = @ChartName", sqlConnection)

                ' DbType.Binary is only the parameter's starting value. Assigning .Value then
                ' replaces it with the file's bytes.
                cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(fCompleteName)
                ' A null chart name becomes an empty string, so the update then matches only a
                ' chart with an empty name.
                cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))

                sqlConnection.Open()
                cmd.ExecuteNonQuery()
                sqlConnection.Close()

            End If

        Catch sqlEx As SqlCeException

            ' Only SqlCeException is caught here, so a failure from File.ReadAllBytes reaches the
            ' caller.
            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, sqlEx)

        End Try

    End Sub

    ''' <summary>
    ''' Clears the measurement image column named by sField for the current chart by writing DBNull.
    ''' </summary>
    Friend Sub DeleteMeasImageFromDB(ByVal sField As String)

        Try


            Dim sqlConnection As New SqlCeConnection(gsLibStylesData)

            Dim cmd As SqlCeCommand = New SqlCeCommand(
                "UPDATE Charts SET " + sField + " = @Image1Data WHERE ChartName = @ChartName", sqlConnection)

            cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))

            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            sqlConnection.Close()

        Catch sqlEx As SqlCeException

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(SubName, sqlEx)

        End Try

    End Sub

    Friend Sub LoadStyleImageFromDB(ByVal sField As String, iImage As Integer)

        Try

            Dim sqlConnection1 As New SqlCeConnection(gsPhotosData)
            ' Garment type and program flag are placed into the SQL text as literal values, while
            ' the style name goes in as a parameter.
            Dim cmd As New SqlCeCommand("SELECT " + sField + " FROM StylePhotos WHERE StyleName = @StyleName AND GarmentType = " &
                               giGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag, sqlConnection1)
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            Dim b As Byte()

            sqlConnection1.Open()

            ' When no row matches, ExecuteScalar returns Nothing and the MemoryStream constructor
            ' throws, which this handler does not catch. A null column value fails the cast
            ' instead.
            b = DirectCast(cmd.ExecuteScalar(), Byte())

            sqlConnection1.Close()

            Using ms As MemoryStream = New MemoryStream(b)
                picPhoto(iImage).Image = System.Drawing.Image.FromStream(ms)

                ' Picturebox size mode
                picPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom

            End Using

        Catch sqlEx As SqlCeException

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(SubName, sqlEx)

        End Try

    End Sub

    ''' <summary>
    ''' Reads the image straight from the file with no database access, and unlike OpenPhoto it
    ''' writes no resized copy.
    ''' </summary>
    Friend Sub LoadStyleImageFromFile(ByVal sFile As String, iImage As Integer)

        Try

            ' Load photo
            picPhoto(iImage).Load(System.IO.Path.GetFullPath(sFile))

            ' Picturebox size mode
            picPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom

        Catch sqlEx As SqlCeException

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(SubName, sqlEx)

        End Try

    End Sub

    Friend Sub SaveStyleImageToDB(ByVal sField As String, sImage As String)

        Try

            Dim strLibPath As String = ""
            Dim REPORTS_PATH As String = ""
            Dim sFileName As String = ""

            ' Get reports access path
            GetReportsFilePath("Summary", REPORTS_PATH, sFileName)
            ' The source folder is the "Summary" reports path followed by the garment type name
            ' and Photos, for example REPORTS_PATH & "Dress\Photos\" when the garment type name is
            ' "Dress".
            strLibPath = REPORTS_PATH & GetGarmentTypeName(giGarmentType) & "\Photos\"

            Dim fCompleteName As String = strLibPath + sImage

            If File.Exists(fCompleteName) Then

                Dim sqlConnection1 As New SqlCeConnection(gsPhotosData)

                ' The row is matched on style name, garment type and the numeric ProgramFlag, the
                ' same key that LoadStyleImageFromDB reads with.
                Dim cmd As SqlCeCommand = New SqlCeCommand(
                    "UPDATE StylePhotos SET " + sField + " = @Image1Data WHERE StyleName = @StyleName AND GarmentType = " &
                    giGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag, sqlConnection1)

                cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(fCompleteName)
                cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))

                sqlConnection1.Open()
                cmd.ExecuteNonQuery()
                sqlConnection1.Close()

            End If

        Catch sqlEx As SqlCeException

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(SubName, sqlEx)

        End Try

    End Sub

    Friend Sub DeleteStyleImageFromDB(ByVal sField As String)

        Try

            Dim sqlConnection1 As New SqlCeConnection(gsPhotosData)

            ' This delete matches on a Program column filled from udtGlobal.Program, not on
            ' ProgramFlag as the save and load routines do.
            Dim cmd As SqlCeCommand = New SqlCeCommand(
                "UPDATE StylePhotos SET " + sField + " = @Image1Data WHERE StyleName = @StyleName AND GarmentType = " &
                giGarmentType & " AND Program = @Program", sqlConnection1)

            cmd.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmd.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))

            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
            sqlConnection1.Close()

        Catch sqlEx As SqlCeException

            Dim SubName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(SubName, sqlEx)

        End Try

    End Sub

End Module
