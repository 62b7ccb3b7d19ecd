''' <summary>
''' What the wizard's own screens set: where the old installation is, which version it is, and
''' the paths the upgrade steps work with; the form settings the main window keeps.
''' </summary>
Module modWizardGlobals

    Friend gbCameo6 As Boolean             ' the old installation is Cameo v6
    Friend gbCameo7 As Boolean             ' the old installation is Cameo v7
    Friend gsCameoPrevPath As String = ""  ' folder of the old installation (holds Databases, Styles, Patterns ...)
    Friend gsNewDBPath As String = ""      ' folder whose Databases subfolder the upgrade reads (BackUp)
    Friend gsOldFilePath As String = ""
    Friend gsNewFilePath As String = ""
    Friend gsPhotosData As String = ""

    Friend Structure NewFormSettings
        Dim WindowState As Integer
        Dim formMainSize As Size
        Dim formMainPt As Point
    End Structure

    Friend Structure NewFilePath
        Dim LastCADOpenPath As String
    End Structure

    Friend udtFormSettings As NewFormSettings
    Friend udtFilePaths As NewFilePath

    ''' <summary>
    ''' Reads the main window's size and place from the v8 FormSettings row (ID 0). Without a row
    ''' the window takes the screen less 100 pixels each way.
    ''' </summary>
    Friend Sub LoadFormSettings()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim dt As New DataTable

        udtFormSettings.WindowState = udtGlobal.WindowState
        udtFormSettings.formMainSize = New Size(udtDisplay.Width - 100, udtDisplay.Height - 100)
        udtFormSettings.formMainPt = New Point(50, 50)

        Try
            Dim da As New SqlCeDataAdapter("SELECT * FROM FormSettings WHERE ID = 0", cn)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If Not IsDBNull(dr.Item("formMainWidth")) AndAlso Not IsDBNull(dr.Item("formMainHeight")) AndAlso CInt(dr.Item("formMainWidth")) > 0 Then
                    udtFormSettings.formMainSize = New Size(CInt(dr.Item("formMainWidth")), CInt(dr.Item("formMainHeight")))
                End If
                If Not IsDBNull(dr.Item("formMainX")) AndAlso Not IsDBNull(dr.Item("formMainY")) Then
                    udtFormSettings.formMainPt = New Point(CInt(dr.Item("formMainX")), CInt(dr.Item("formMainY")))
                End If
            End If
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the main window's state, size and place in the v8 FormSettings row (ID 0).
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()
            cm.CommandText = "UPDATE FormSettings SET WindowState = @WindowState, formMainWidth = @Width, formMainHeight = @Height, formMainX = @X, formMainY = @Y WHERE ID = 0"
            cm.Parameters.AddWithValue("@WindowState", CInt(frmMain.WindowState))
            cm.Parameters.AddWithValue("@Width", frmMain.Width)
            cm.Parameters.AddWithValue("@Height", frmMain.Height)
            cm.Parameters.AddWithValue("@X", frmMain.Left)
            cm.Parameters.AddWithValue("@Y", frmMain.Top)
            cm.ExecuteNonQuery()
        Catch ex As System.Exception
            Call GeneralErrorNoDialog(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
        End Try

    End Sub

End Module

''' <summary>
''' CustomBox button sets as the error routines name them.
''' </summary>
Module modWizardConstants
    Friend Enum ButtonTypeNum
        OK_Only = 1
        Yes_No = 2
    End Enum
End Module
