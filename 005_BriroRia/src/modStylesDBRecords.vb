' Reads and writes rows of the StyleOptions table in a SQL Server Compact database, filtering
' reads by the program flag and body type held in udtGlobal. The read paths either test whether
' udtStyle's name exists, fill lstStyles, or append HTML catalog cells whose links call
' window.external.getopenstylename. Saving inserts a row built from udtStyle and giGarmentType,
' then runs the settings, text and update routines in a fixed order and, for frmCatalog, saves or
' updates photos. The methods share module state through udtStyle and udtGlobal, and
' LoadStyleCatalog overwrites udtStyle.StyleName and GarmentType as it loops. Errors go to
' GeneralError instead of being rethrown.
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe
Imports System.Reflection
Imports System.Drawing

Partial Module modStylesDBRecords

#Region "STYLE RECORDS"
    ''' <summary>
    ''' Returns True only when at least one row matches udtStyle.StyleName for the current program
    ''' flag and body type; on any error it reports through GeneralError and returns False.
    ''' </summary>
    Friend Function CheckForStyleRecord() As Boolean
        Dim cn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        CheckForStyleRecord = False
        Try
            ' Only the style name is passed as a parameter, sent as an empty string when it is
            ' Nothing; ProgramFlag and BodyType are joined into the text as numbers.
            sSQL = "SELECT * FROM StyleOptions WHERE StyleName = " &
                "@StyleName AND ProgramFlag = " & udtGlobal.ProgramFlag & " AND BodyType = " & udtGlobal.BodyType

            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                CheckForStyleRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Appends one table cell per shown style to sBodyText, four cells to a row: the first cell
    ''' (iCount 1, iCellCount 1) opens a &lt;tr&gt;, and the fourth (iCount 4, iCellCount 4) closes
    ''' it and resets iCellCount to 1 for the next row.
    ''' </summary>
    Friend Sub LoadStyleCatalog(ByRef sBodyText As String)
        Dim sNewPhotoPath As String
        Dim sNewPhotoName As String
        Dim sCreateFolder As String
        Dim iCount As Integer = 0
        Dim dPictureRatio As Double = 1
        Dim sDateEntered As String = ""
        Dim sDesc As String = ""
        Dim iRecordNumber As Integer = 0
        Dim iCellCount As Integer = 1
        Dim sBodyFolder As String

        ' Thie is the body type.
        Select Case udtGlobal.BodyType
            Case 1
                sBodyFolder = "Men"
            Case 2
                sBodyFolder = "Children"
            Case Else
                sBodyFolder = "Women"
        End Select
        ' BodyType 1 gives ...\Styles\Summaries\Men\, 2 gives Children, and any other value falls
        ' to Women.
        sCreateFolder = gsSystemPath & "\Styles\Summaries\" & sBodyFolder & "\"

        Dim cn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM StyleOptions WHERE ProgramFlag = " & udtGlobal.ProgramFlag &
                " AND BodyType = " & udtGlobal.BodyType & " ORDER BY StyleName"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)

            Dim dr As DataRow
            For Each dr In dt.Rows
                sNewPhotoPath = ""
                ' iRecordNumber advances once at the end of every pass, so this re-reads the same
                ' row the For Each already supplied.
                dr = dt.Rows(iRecordNumber)

                Dim bStyleActive As Boolean = dr("Active")
                Dim lThisGarm As Integer = dr("GarmentType")
                sDesc = ""
                sDateEntered = ""
                If DBNull.Value.Equals(dr("ShortDesc")) = False Then
                    sDesc = dr("ShortDesc")
                End If
                If DBNull.Value.Equals(dr("DateEntered")) = False Then
                    sDateEntered = dr("DateEntered")
                End If
                sNewPhotoPath = sCreateFolder & GetGarmentTypeName(lThisGarm) & "\Images\"
                ' A style is shown when ShowAllStyles is set or the row is active, and only if its
                ' garment type equals giGarmentType, where 0 lets every garment type through.
                If udtShow.ShowAllStyles = True _
                    Or bStyleActive = True Then
                    If lThisGarm = giGarmentType Or giGarmentType = 0 Then
                        udtStyle.GarmentType = lThisGarm
                        iCount += 1
                        udtStyle.StyleName = dr("StyleName")
                        sNewPhotoName = udtStyle.StyleName & "_Front.png"
                        sNewPhotoPath = sNewPhotoPath & sNewPhotoName
                        ' The fallback image is looked up in the body folder itself, not the
                        ' garment's Images folder; if it is also missing, the cell gets no <img>
                        ' at all.
                        If Not IO.File.Exists(sNewPhotoPath) Then
                            sNewPhotoName = "Blank_Front.png"
                            sNewPhotoPath = sCreateFolder & sNewPhotoName
                        End If
                        If IsEvenNum(iCount) = False And iCellCount = 1 Then
                            sBodyText = sBodyText & "<tr>" & vbCrLf
                        End If
                        sBodyText = sBodyText & "<td ""colspan=1"">" & vbCrLf
                        If IO.File.Exists(sNewPhotoPath) Then
                            Dim styleBitmap As New Bitmap(System.IO.Path.GetFullPath(sNewPhotoPath))
                            dPictureRatio = 1
                            ' Height 570 gives (570 - 285) / 285 + 1 = 2, which is just height /
                            ' 285, so the image is scaled down to a 285-pixel height.
                            If styleBitmap.Height > 285 Then
                                dPictureRatio = (styleBitmap.Height - 285) / 285 + 1
                            End If
                            ' When the width exceeds 200 this ratio replaces the height one, e.g.
                            ' 300x400 gives 1.5 instead of about 1.40, drawing 200x266.67.
                            If styleBitmap.Width > 200 Then
                                dPictureRatio = (styleBitmap.Width - 200) / 200 + 1
                            End If
                            ' Backslashes and single quotes are escaped for the JavaScript string
                            ' first, then the result is HTML-encoded for the attribute; the
                            ' garment type is the second argument.
                            sBodyText = sBodyText & "<div align=""center""><a href=""#"" onClick=""window.external.getopenstylename('" &
                                System.Net.WebUtility.HtmlEncode(udtStyle.StyleName.Replace("\", "\\").Replace("'", "\'")) & "', '" & lThisGarm & "'); return false;"">" &
                                " <img src=""" & System.Net.WebUtility.HtmlEncode(sNewPhotoPath) & """ width=""" & (styleBitmap.Width / dPictureRatio).ToString &
                                """ height=""" & (styleBitmap.Height / dPictureRatio).ToString & """ border = ""0"" /></a></div>" & vbCrLf
                            styleBitmap.Dispose()
                        End If
                        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                        sBodyText = sBodyText & "<div class=""gray-blue-med-bold"">" & System.Net.WebUtility.HtmlEncode(udtStyle.StyleName) & "</div>" & vbCrLf
                        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                        If sDesc <> "" Then
                            sBodyText = sBodyText & "<div class=""gray-blue-med"">" & System.Net.WebUtility.HtmlEncode(sDesc) & "</div>" & vbCrLf
                        End If
                        If sDateEntered <> "" Then
                            sBodyText = sBodyText & "<div class=""gray-blue-med"">" & System.Net.WebUtility.HtmlEncode(sDateEntered) & "</div>" & vbCrLf
                        End If
                        sBodyText = sBodyText & "</td>" & vbCrLf
                        If IsEvenNum(iCount) = True And iCellCount = 4 Then
                            sBodyText = sBodyText & "</tr>" & vbCrLf
                            iCellCount = 0
                        End If
                        iCellCount += 1
                    End If
                End If
                iRecordNumber += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds only active styles whose garment type equals giGarmentType exactly, so unlike the
    ''' catalog a value of 0 matches nothing; every item uses image index 1.
    ''' </summary>
    Friend Sub LoadStyleNameListBox()
        Dim cn As New SqlCeConnection(gsLibStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecordNumber As Integer = 0
        Dim lImageIndex As Integer = 1

        Try
            sSQL = "SELECT * FROM StyleOptions WHERE ProgramFlag = " & udtGlobal.ProgramFlag &
                " AND BodyType = " & udtGlobal.BodyType & " ORDER BY StyleName"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)

            ' The list is cleared before the loop, so an error partway through leaves it holding
            ' only the rows read so far.
            lstStyles.Items.Clear()
            For Each dr In dt.Rows
                dr = dt.Rows(iRecordNumber)
                If CInt(dr("GarmentType")) = giGarmentType And CBool(dr("Active")) Then
                    lstStyles.Items.Add(CStr(dr("StyleName")), lImageIndex)
                End If
                iRecordNumber += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts udtStyle as a new StyleOptions row; DateEntered and StyleActive are joined in as
    ''' quoted text, while the name is a parameter.
    ''' </summary>
    Friend Sub SaveStyleRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsLibStylesData)
        Dim cmd As SqlCeCommand = New SqlCeCommand
        Dim sSQL As String
        Dim sDateEntered As String

        Try
            cmd.Connection = cn
            cn.Open()
            sDateEntered = udtStyle.DateEntered
            sSQL = "INSERT INTO StyleOptions(StyleName, GarmentType, DateEntered, Active, ProgramFlag) " &
                "VALUES (@StyleName, " & giGarmentType & ", '" & sDateEntered & "', '" &
                udtStyle.StyleActive & "', " & udtGlobal.ProgramFlag & ")"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        ' These calls sit outside the Try, so they run even when the insert failed and was only
        ' reported.
        SaveStyleSettings()
        SaveStyleSettings2()
        SaveStyleText()
        UpdateStyleRecord()
        If gsFormFlag = "frmCatalog" Then
            ' Photos are handled only when the active form is frmCatalog and at least one view
            ' path is non-empty; CheckForStylePhotos decides between inserting and updating.
            If udtStyle.FrontView <> "" Or udtStyle.BackView <> "" Or udtStyle.SideView <> "" Then
                If CheckForStylePhotos() = False Then
                    Call SaveStylePhotos()
                Else
                    Call UpdateStylePhotos()
                End If
            End If
        End If
    End Sub
#End Region

End Module
