''' <summary>
''' Builds the database connection strings and loads the global settings. GetDataSources has to run
''' before any database routine, because the settings and style routines all connect through
''' gsStylesData. LoadSettings then fills udtGlobal from the Settings table and records the primary
''' screen size, and UpdateGlobalSettings writes the Upgraded flag back.
''' </summary>
Module modSettings

    ''' <summary>
    ''' Builds seven connection strings under gsSystemPath\Databases. Only the styles, grading and
    ''' library-styles databases carry the password from GetV7Codes; the other four open without
    ''' one.
    ''' </summary>
    Friend Sub GetDataSources()

        'copied from Cameo V7

        Dim sPassword = ""
        Dim lTriggerCode = 0

        Try
            Call GetV7Codes(sPassword, lTriggerCode)
            gsStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoStyles.sdf;Password=" & sPassword & ";"
            gsGradingData = "Data Source=" & gsSystemPath & "\Databases\CameoGrading.sdf;Password=" & sPassword & ";"
            gsLibStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoLibStyles.sdf;Password=" & sPassword & ";"
            gsSpecsData = "Data Source=" & gsSystemPath & "\Databases\CameoSpecs.sdf"
            gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\CameoMaterials.sdf"
            gsSpecTemplatesData = "Data Source=" & gsSystemPath & "\Databases\CameoSpecTemplates.sdf"
            gsPhotosData = "Data Source=" & gsSystemPath & "\Databases\CameoPhotos.sdf"
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

#Region "Settings"

    Friend Sub LoadSettings()

        Dim cn As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow

        ' The window state is reset to Normal before the read, so it holds even if the query
        ' fails.
        udtGlobal.WindowState = Windows.Forms.FormWindowState.Normal

        Try
            sSQL = "SELECT * FROM Settings"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)
            ' Only the first Settings row is read, and null columns leave the existing udtGlobal
            ' values in place.
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not IsDBNull(dr.Item("Upgraded")) Then udtGlobal.Upgraded = CBool(dr.Item("Upgraded"))
                If Not IsDBNull(dr.Item("SkinName")) Then udtGlobal.SkinName = CStr(dr.Item("SkinName"))
            End If

            ' SkinName ends up as Metropolis whatever the table held, because this assignment runs
            ' after the read.
            udtGlobal.SkinName = "Metropolis"

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

        ' Runs outside the Try, so the screen size is recorded even when reading the settings
        ' failed.
        Call GetScreenResolution()

    End Sub

    Friend Sub UpdateGlobalSettings()

        Dim cn As New SqlServerCe.SqlCeConnection(gsStylesData)
        Dim cm As New SqlServerCe.SqlCeCommand
        Dim sSQL As String

        Try
            cm.Connection = cn
            cn.Open()

            ' Concatenating the Boolean writes the text 'True' or 'False'. Only the row with ID 0
            ' is updated; if no such row exists, nothing is saved.
            sSQL = "UPDATE Settings SET Upgraded = '" & udtGlobal.Upgraded & "' WHERE ID = 0"
            cm.CommandText = sSQL
            cm.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    Friend Sub GetScreenResolution()

        ' Bounds covers the full primary screen, including any taskbar area.
        udtDisplay.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

    End Sub

#End Region

#Region "INI File"

    ' Taken from Cameo V7 - License passwords needed for the database access
    Friend Sub GetV7Codes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        Dim lXorPassword = 795

        ' Both results are handed back through the ByRef arguments.
        sPassword = "V7_PASSWORD_PREFIX" & lXorPassword & "V7_PASSWORD_SUFFIX"
        lTriggerCode = 65879

    End Sub

    Friend Sub GetV6Codes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        Dim lXorPassword = 985

        sPassword = "V6_PASSWORD_PREFIX" & lXorPassword & "V6_PASSWORD_SUFFIX"
        lTriggerCode = 7466

    End Sub

    Friend Function GetINIFile() As String

        ' Returns a fixed file name with no path.
        GetINIFile = "Cameo7.ini"

    End Function
#End Region

End Module
