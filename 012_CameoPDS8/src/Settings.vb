' Loads and saves the program's preferences held in a SQL Server Compact database, copying
' single-row tables into shared global structures and back. GetDataSources must run first, because
' it builds the connection strings that every other routine opens. LoadSettings reads the Settings
' row and then calls the Config, form, PDS, file-path and recent-file loaders before it derives
' the unit system; UpdateSettings follows the same chain in the other direction, writing each
' table's row with ID 0, and in retail mode copies the data folders to a backup location. The
' database routines pass exceptions to the shared error handlers instead of rethrowing them, so a
' failed read leaves the globals holding whatever values they had before.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Globalization
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Friend Module Settings

    ''' <summary>
    ''' Builds both connection strings from the system path, the chart file extension and the
    ''' password left in sPW after GetCodes runs. Call it before any Load or Update routine, since
    ''' they all open gsStylesData.
    ''' </summary>
    Friend Sub GetDataSources()

        Dim sPW As String = "" : Dim lErrNum As Integer = 0

        'Passwords
        Call GetCodes(sPW, lErrNum)

        ' As an example, with a system path of C:\App the data source becomes
        ' C:\App\Databases\CameoStyles followed by gsChartsExt. The password is appended as the
        ' final key of the same string.
        gsStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoStyles" & gsChartsExt & ";Password=" & sPW & ";"

        ' The grading database sits in the same Databases folder and uses the same password. Every
        ' routine in this module opens gsStylesData only.
        gsGradingData = "Data Source=" & gsSystemPath & "\Databases\CameoGrading" & gsChartsExt & ";Password=" & sPW & ";"

        'automatic backup path
        udtFilePaths.BackUpPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\GarleZo\Cameo"

    End Sub

    ''' <summary>
    ''' Runs the whole startup load. It fixes the help module and the line-style table, reads the
    ''' screen size, takes the first Settings row, runs the other loaders in order, and last turns
    ''' the saved unit code into a factor, a rounding precision and a label.
    ''' </summary>
    Friend Sub LoadSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter

        udtGlobal.HelpModule = "PDS"

        'line styles
        LineStyleArray(0) = 0 'current style
        LineStyleArray(1) = 18 'bylayer
        LineStyleArray(2) = 38 'red
        LineStyleArray(3) = 41 'dotted
        LineStyleArray(4) = 44 'solid
        LineStyleArray(5) = 47 'black
        LineStyleArray(6) = 37 'hatch
        LineStyleArray(7) = 26 'dash
        ' Fills udtDisplay before any database access, so the screen size is known even if the
        ' reads below fail.
        GetScreenResolution()
        Try

            ' Only the first row returned is used, so the table is expected to hold a single
            ' settings row.
            sSQL = "SELECT * FROM Settings"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            ' An empty table is not an error. Every udtGlobal and udtPrint field keeps the value
            ' it already had.
            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)
                ' Each column is tested for DBNull, so a null leaves the current value in place.
                ' With Option Strict Off the assignment converts at run time, and a value that
                ' cannot convert throws, which skips the remaining columns and goes to the Catch.
                If Not DBNull.Value.Equals(thisRow("Name")) Then udtGlobal.Name = thisRow("Name")
                If Not DBNull.Value.Equals(thisRow("Email")) Then udtGlobal.Email = thisRow("Email")
                If Not DBNull.Value.Equals(thisRow("Telephone")) Then udtGlobal.Telephone = thisRow("Telephone")
                If Not DBNull.Value.Equals(thisRow("SessionCode")) Then udtGlobal.SessionCode = thisRow("SessionCode")
                If Not DBNull.Value.Equals(thisRow("LastUpdate")) Then udtGlobal.LastUpdate = thisRow("LastUpdate")
                ' iUnits is the code that the measurement block at the end of this routine turns
                ' into dUnits, RoundUnits and sUnits.
                If Not DBNull.Value.Equals(thisRow("Units")) Then udtGlobal.iUnits = thisRow("Units")
                If Not DBNull.Value.Equals(thisRow("SkinName")) Then udtGlobal.SkinName = thisRow("SkinName")
                If Not DBNull.Value.Equals(thisRow("BodyType")) Then udtGlobal.BodyType = thisRow("BodyType")
                If Not DBNull.Value.Equals(thisRow("OpenStyleName")) Then udtGlobal.OpenStyleName = thisRow("OpenStyleName")
                If Not DBNull.Value.Equals(thisRow("OpenPDS")) Then udtGlobal.OpenPDS = thisRow("OpenPDS")
                If Not DBNull.Value.Equals(thisRow("TouchMode")) Then udtGlobal.TouchMode = thisRow("TouchMode")

                If Not DBNull.Value.Equals(thisRow("OptionalData")) Then udtGlobal.OptionalDataFlag = thisRow("OptionalData")
                ' Print options go into udtPrint rather than udtGlobal, but come from the same
                ' Settings row.
                If Not DBNull.Value.Equals(thisRow("AllToBlack")) Then udtPrint.AllToBlack = thisRow("AllToBlack")
                If Not DBNull.Value.Equals(thisRow("PrintMarks")) Then udtPrint.PrintMarks = thisRow("PrintMarks")
                If Not DBNull.Value.Equals(thisRow("LineWidth")) Then udtPrint.LineWidth = thisRow("LineWidth")

            End If
        Catch ex As Exception
            ' The method name comes from reflection, so the error report names LoadSettings
            ' without a hard-coded string.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            ' Fill opens and closes the connection itself, so disposing the table and connection
            ' here is all the cleanup needed, whether or not the read succeeded.
            theTable.Dispose()
            theConnection.Dispose()
        End Try

        ' Set outside the Try, so the image folder path is valid even when the Settings read
        ' failed.
        udtImagePath.Settings = gsSystemPath & "\Help\Images\StyleSettings\"

        ' Each sub-loader opens its own connection and reports its own errors, so they all run
        ' even if the Settings read above failed.
        Call LoadConfigSettings()

        Call LoadFormSettings()

        Call LoadPDSSettings()

        Call LoadFilePaths()

        Call GetRecentFiles()

        Call ClearRecentFiles()

        'measurement system
        If udtGlobal.iUnits = 1 Then
            ' A unit code of 1 selects centimetres. 2.54 is the number of centimetres in an inch,
            ' and one decimal place is kept. Any other code, including an unset 0, falls through
            ' to inches.
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
        Else
            ' For inches the factor is 1, so values stay as stored, and three decimal places are
            ' kept.
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
        End If

    End Sub

    ''' <summary>
    ''' Reads the first Config row into the styles-expand flag and the two reminder flags. Null
    ''' columns and an empty table leave those flags unchanged.
    ''' </summary>
    Friend Sub LoadConfigSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter

        Try

            sSQL = "SELECT * FROM Config"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)
                If Not DBNull.Value.Equals(thisRow("StylesExpand")) Then udtShow.StylesExpand = thisRow("StylesExpand")
                If Not DBNull.Value.Equals(thisRow("RemindPrintMarks")) Then udtReminders.PrintMarks = thisRow("RemindPrintMarks")
                If Not DBNull.Value.Equals(thisRow("RemindPrintPDF")) Then udtReminders.PrintPDF = thisRow("RemindPrintPDF")
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Restores the last folders used for report and CAD open and save dialogs. BackUpPath is not
    ''' stored in this table; GetDataSources sets it instead.
    ''' </summary>
    Friend Sub LoadFilePaths()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter

        Try

            sSQL = "SELECT * FROM FilePaths"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)
                If Not DBNull.Value.Equals(thisRow("LastReportSavePath")) Then udtFilePaths.LastReportSavePath = thisRow("LastReportSavePath")
                If Not DBNull.Value.Equals(thisRow("LastReportOpenPath")) Then udtFilePaths.LastReportOpenPath = thisRow("LastReportOpenPath")
                If Not DBNull.Value.Equals(thisRow("LastCADSavePath")) Then udtFilePaths.LastCADSavePath = thisRow("LastCADSavePath")
                If Not DBNull.Value.Equals(thisRow("LastCADOpenPath")) Then udtFilePaths.LastCADOpenPath = thisRow("LastCADOpenPath")
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Restores window geometry for the main, help, docker, text and tape-measure forms, clamps bad
    ''' main and help values to defaults, and packs the numbers into Point and Size values.
    ''' </summary>
    Friend Sub LoadFormSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter

        ' Normal is set before the read, so a missing row or a null WindowState column still
        ' leaves a defined state.
        udtFormSettings.WindowState = FormWindowState.Normal
        Try

            sSQL = "SELECT * FROM FormSettings"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)

                ' The window state is stored as an integer, matching the CInt written by
                ' UpdateFormSettings, and is converted back to FormWindowState here.
                If Not DBNull.Value.Equals(thisRow("WindowState")) Then udtFormSettings.WindowState = thisRow("WindowState")
                If Not DBNull.Value.Equals(thisRow("formMainX")) Then udtFormSettings.formMainX = thisRow("formMainX")
                If Not DBNull.Value.Equals(thisRow("formMainY")) Then udtFormSettings.formMainY = thisRow("formMainY")
                If Not DBNull.Value.Equals(thisRow("formMainWidth")) Then udtFormSettings.formMainWidth = thisRow("formMainWidth")
                If Not DBNull.Value.Equals(thisRow("formMainHeight")) Then udtFormSettings.formMainHeight = thisRow("formMainHeight")
                If Not DBNull.Value.Equals(thisRow("formHelpX")) Then udtFormSettings.formHelpX = thisRow("formHelpX")
                If Not DBNull.Value.Equals(thisRow("formHelpY")) Then udtFormSettings.formHelpY = thisRow("formHelpY")
                If Not DBNull.Value.Equals(thisRow("formHelpWidth")) Then udtFormSettings.formHelpWidth = thisRow("formHelpWidth")
                If Not DBNull.Value.Equals(thisRow("formHelpHeight")) Then udtFormSettings.formHelpHeight = thisRow("formHelpHeight")
                If Not DBNull.Value.Equals(thisRow("formDockerX")) Then udtFormSettings.formDockerX = thisRow("formDockerX")
                If Not DBNull.Value.Equals(thisRow("formDockerY")) Then udtFormSettings.formDockerY = thisRow("formDockerY")
                If Not DBNull.Value.Equals(thisRow("formTextX")) Then udtFormSettings.formTextX = thisRow("formTextX")
                If Not DBNull.Value.Equals(thisRow("formTextY")) Then udtFormSettings.formTextY = thisRow("formTextY")
                If Not DBNull.Value.Equals(thisRow("formTapeMeasX")) Then udtFormSettings.formTapeMeasX = thisRow("formTapeMeasX")
                If Not DBNull.Value.Equals(thisRow("formTapeMeasY")) Then udtFormSettings.formTapeMeasY = thisRow("formTapeMeasY")
            End If

            ' The clamping runs whether or not a row was found. Only negative values are replaced,
            ' so a saved formMainX of -5 becomes 200 while 0 is kept.
            If udtFormSettings.formMainX < 0 Then udtFormSettings.formMainX = 200
            If udtFormSettings.formMainY < 0 Then udtFormSettings.formMainY = 100
            If udtFormSettings.formMainWidth < 0 Then udtFormSettings.formMainWidth = 1300
            If udtFormSettings.formMainHeight < 0 Then udtFormSettings.formMainHeight = 900

            'locations
            If udtFormSettings.formHelpX < 0 Then udtFormSettings.formHelpX = 200
            ' Help positions are clamped at 0, but help sizes use 200 as the lower bound. For
            ' example, a saved width of 150 becomes 1000. Docker, text and tape-measure positions
            ' are not clamped at all.
            If udtFormSettings.formHelpY < 0 Then udtFormSettings.formHelpY = 200
            If udtFormSettings.formHelpWidth < 200 Then udtFormSettings.formHelpWidth = 1000
            If udtFormSettings.formHelpHeight < 200 Then udtFormSettings.formHelpHeight = 800

            'convert to Points
            udtFormSettings.formMainSize = New Size(udtFormSettings.formMainWidth, udtFormSettings.formMainHeight)
            ' These Point and Size fields are the ones UpdateFormSettings writes back. They are
            ' built only if no exception occurred earlier in the Try.
            udtFormSettings.formMainPt = New Point(udtFormSettings.formMainX, udtFormSettings.formMainY)
            udtFormSettings.formHelpSize = New Size(udtFormSettings.formHelpWidth, udtFormSettings.formHelpHeight)
            udtFormSettings.formHelpPt = New Point(udtFormSettings.formHelpX, udtFormSettings.formHelpY)
            udtFormSettings.formDockerPt = New Point(udtFormSettings.formDockerX, udtFormSettings.formDockerY)
            udtFormSettings.formTextPt = New Point(udtFormSettings.formTextX, udtFormSettings.formTextY)
            udtFormSettings.formTapeMeasPt = New Point(udtFormSettings.formTapeMeasX, udtFormSettings.formTapeMeasY)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the pen width, style and ARGB colour of each pattern line category, the default
    ''' drawing object, and the text defaults. It then sets Obj fallbacks and copies the category
    ''' colours into the col* globals.
    ''' </summary>
    Friend Sub LoadPDSSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter

        Try

            sSQL = "SELECT * FROM PDSSettings"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)
                ' Unlike the other loaders, these columns are read without DBNull checks, so the
                ' row must hold values in them. A null here stops the read at that column and goes
                ' to the Catch.
                objCameo.CEWidth = thisRow("CEWidth")
                objCameo.CEStyle = thisRow("CEStyle")
                ' Colours are stored as signed 32-bit ARGB integers and rebuilt with FromArgb.
                ' UpdatePDSSettings writes them with ToArgb, so opaque black round-trips as
                ' -16777216.
                objCameo.CEColor = Color.FromArgb(thisRow("CEColor"))
                objCameo.SEWidth = thisRow("SEWidth")
                objCameo.SEStyle = thisRow("SEStyle")
                objCameo.SEColor = Color.FromArgb(thisRow("SEColor"))
                objCameo.COWidth = thisRow("COWidth")
                objCameo.COStyle = thisRow("COStyle")
                objCameo.COColor = Color.FromArgb(thisRow("COColor"))
                objCameo.IEWidth = thisRow("IEWidth")
                objCameo.IEStyle = thisRow("IEStyle")
                objCameo.IEColor = Color.FromArgb(thisRow("IEColor"))
                objCameo.DEStyle = thisRow("DEStyle")
                objCameo.DEWidth = thisRow("DEWidth")
                objCameo.DEColor = Color.FromArgb(thisRow("DEColor"))
                objCameo.GEStyle = thisRow("GEStyle")
                objCameo.GEWidth = thisRow("GEWidth")
                objCameo.GEColor = Color.FromArgb(thisRow("GEColor"))
                objCameo.GRStyle = thisRow("GRStyle")
                objCameo.GRWidth = thisRow("GRWidth")
                objCameo.GRColor = Color.FromArgb(thisRow("GRColor"))
                objCameo.STStyle = thisRow("STStyle")
                objCameo.STWidth = thisRow("STWidth")
                objCameo.STColor = Color.FromArgb(thisRow("STColor"))
                objCameo.PLStyle = thisRow("PLStyle")
                objCameo.PLWidth = thisRow("PLWidth")
                objCameo.PLColor = Color.FromArgb(thisRow("PLColor"))
                ' The FL properties are read from the FE columns, and UpdatePDSSettings writes
                ' them back to those same FE columns.
                objCameo.FLStyle = thisRow("FEStyle")
                objCameo.FLWidth = thisRow("FEWidth")
                objCameo.FLColor = Color.FromArgb(thisRow("FEColor"))
                objCameo.MLStyle = thisRow("MLStyle")
                objCameo.MLWidth = thisRow("MLWidth")
                objCameo.MLColor = Color.FromArgb(thisRow("MLColor"))
                ' Notches, drill holes and symbols have a width and a colour but no style column.
                objCameo.NEWidth = thisRow("NEWidth")
                objCameo.NEColor = Color.FromArgb(thisRow("NEColor"))
                objCameo.DHWidth = thisRow("DHWidth")
                objCameo.DHColor = Color.FromArgb(thisRow("DHColor"))
                objCameo.SYWidth = thisRow("SYWidth")
                objCameo.SYColor = Color.FromArgb(thisRow("SYColor"))

                ' The Line columns hold the default drawing object. They are saved separately, by
                ' UpdateDefaultObjectSettings, and not by UpdatePDSSettings.
                Obj.Color = Color.FromArgb(thisRow("LineColor"))
                Obj.Width = thisRow("LineWidth")
                Obj.Style = thisRow("LineStyle")
                Obj.Type = thisRow("LineType")

                udtText.FontName = thisRow("FontName")
                udtText.TextHeight = thisRow("TextHeight")
                udtText.TextColor = Color.FromArgb(thisRow("TextColor"))
                udtText.TextAngle = thisRow("TextAngle")
                udtText.Justify = thisRow("Justify")

                ' Only these two fields are null-checked in this table.
                If Not DBNull.Value.Equals(thisRow("SeamAll")) Then udtGlobal.SeamAll = thisRow("SeamAll")
                If Not DBNull.Value.Equals(thisRow("ShowSuperTips")) Then udtGlobal.ShowSuperTips = thisRow("ShowSuperTips")

            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

        ' Runs after the Try, so it also applies when the read failed. A negative width is raised
        ' to 0, and a Layer still at 0 becomes 14, because no Layer column is read.
        If Obj.Width < 0 Then Obj.Width = 0
        If Obj.Layer = 0 Then Obj.Layer = 14

        ' The col* globals are copied from objCameo only after loading, so they reflect the stored
        ' colours. The grainline colour feeds both the straight and the bias grainline.
        colSewLines = objCameo.SEColor
        colBoundary = objCameo.CEColor
        colInternalLine = objCameo.IEColor
        colInternalCutOut = objCameo.COColor
        colDartLeg = objCameo.DEColor
        colGrainline = objCameo.GEColor
        colBiasGrainline = objCameo.GEColor
        colGradeLine = objCameo.GRColor
        colStripeLine = objCameo.STColor
        colPlaidLine = objCameo.PLColor
        colMirrorLine = objCameo.MLColor
        colFoldline = objCameo.FLColor
        colNotches = objCameo.NEColor
        colDrillHole = objCameo.DHColor
        colSymbols = objCameo.SYColor

    End Sub

    ''' <summary>
    ''' Saves the open PDS and style name to the Settings row with ID 0, then runs each table's
    ''' update, and in retail mode copies the data folders. The backup runs last, so it copies
    ''' database files that already hold the new values.
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            Dim sSQL As String = "UPDATE Settings SET " &
            "OpenPDS = '" & udtGlobal.OpenPDS &
            "', OpenStyleName = @OpenStyleName" &
            " WHERE ID = 0"

            theCommand.CommandText = sSQL
            ' If turns a Nothing style name into an empty string, so the parameter always carries
            ' a string value.
            theCommand.Parameters.AddWithValue("@OpenStyleName", If(udtGlobal.OpenStyleName, String.Empty))
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' Uses the no-dialog error handler, unlike the other Update routines, and the chain
            ' below still runs if this write fails.
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

        ' Each update opens and closes its own connection, so a failure in one does not stop the
        ' others.
        Call UpdateConfigSettings()

        Call UpdateFormSettings()

        Call UpdatePDSSettings()

        Call UpdateFilePaths()

        'update ALL settings files but only if retail models has been activated
        If gbRetailMode Then Call AutoBackupFiles()

    End Sub

    ''' <summary>
    ''' Writes the reminder flags and the styles-expand flag to the Config row with ID 0. Each value
    ''' is embedded as quoted text produced by VB's string conversion.
    ''' </summary>
    Friend Sub UpdateConfigSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            Dim sSQL As String = "UPDATE Config SET " &
            "RemindPrintMarks = '" & udtReminders.PrintMarks &
            "', RemindPrintPDF = '" & udtReminders.PrintPDF &
            "', StylesExpand = '" & udtShow.StylesExpand &
            "'WHERE ID = 0"

            theCommand.CommandText = sSQL
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the four last-used folders to the FilePaths row with ID 0. An empty CAD path, or one
    ''' that CheckIllegalChars flags, is first reset to the Patterns folder; the report paths are
    ''' saved as they are.
    ''' </summary>
    Friend Sub UpdateFilePaths()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        ' For example, an empty LastCADOpenPath with a system path of C:\App is saved as
        ' C:\App\Patterns.
        If udtFilePaths.LastCADOpenPath = String.Empty Then udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"
        If udtFilePaths.LastCADSavePath = String.Empty Then udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"
        ' The check runs after the empty test, so a path replaced there is checked again as the
        ' Patterns folder.
        If CheckIllegalChars(udtFilePaths.LastCADSavePath) Then udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"
        If CheckIllegalChars(udtFilePaths.LastCADOpenPath) Then udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            Dim sSQL As String = "UPDATE FilePaths SET " &
            "LastReportOpenPath = @LastReportOpenPath" &
            ", LastReportSavePath = @LastReportSavePath" &
            ", LastCADSavePath = @LastCADSavePath" &
            ", LastCADOpenPath = @LastCADOpenPath" &
            " WHERE ID = " & 0

            theCommand.CommandText = sSQL
            ' All four paths go through parameters, and any Nothing becomes an empty string.
            theCommand.Parameters.AddWithValue("@LastReportOpenPath", If(udtFilePaths.LastReportOpenPath, String.Empty))
            theCommand.Parameters.AddWithValue("@LastReportSavePath", If(udtFilePaths.LastReportSavePath, String.Empty))
            theCommand.Parameters.AddWithValue("@LastCADSavePath", If(udtFilePaths.LastCADSavePath, String.Empty))
            theCommand.Parameters.AddWithValue("@LastCADOpenPath", If(udtFilePaths.LastCADOpenPath, String.Empty))
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Captures the main form's current state, size and location, then writes every stored form
    ''' position and size to the FormSettings row with ID 0.
    ''' </summary>
    Friend Sub UpdateFormSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        ' The location goes into formMainPt, not into formMainX/Y, and formMainPt is what the SQL
        ' below writes.
        udtFormSettings.WindowState = CInt(frmMain.WindowState)
        udtFormSettings.formMainWidth = frmMain.Width
        udtFormSettings.formMainHeight = frmMain.Height
        udtFormSettings.formMainPt.X = frmMain.Location.X
        udtFormSettings.formMainPt.Y = frmMain.Location.Y

        ' A minimised window is saved as Normal, so the next LoadFormSettings never restores a
        ' minimised main form.
        If frmMain.WindowState = FormWindowState.Minimized Then udtFormSettings.WindowState = FormWindowState.Normal

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            ' All values are integers concatenated without quotes. The help, docker, text and
            ' tape-measure entries come from whatever the Point and size fields hold at this
            ' moment.
            Dim sSQL As String = "UPDATE FormSettings SET " &
            "WindowState = " & udtFormSettings.WindowState &
            ", formMainX = " & udtFormSettings.formMainPt.X &
            ", formMainY = " & udtFormSettings.formMainPt.Y &
            ", formMainWidth = " & udtFormSettings.formMainWidth &
            ", formMainHeight = " & udtFormSettings.formMainHeight &
            ", formHelpX = " & udtFormSettings.formHelpPt.X &
            ", formHelpY = " & udtFormSettings.formHelpPt.Y &
            ", formHelpWidth = " & udtFormSettings.formHelpWidth &
            ", formHelpHeight = " & udtFormSettings.formHelpHeight &
            ", formDockerX = " & udtFormSettings.formDockerPt.X &
            ", formDockerY = " & udtFormSettings.formDockerPt.Y &
            ", formTextX = " & udtFormSettings.formTextPt.X &
            ", formTextY = " & udtFormSettings.formTextPt.Y &
            ", formTapeMeasX = " & udtFormSettings.formTapeMeasPt.X &
            ", formTapeMeasY = " & udtFormSettings.formTapeMeasPt.Y &
            "WHERE ID = " & 0

            theCommand.CommandText = sSQL
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the line category settings, the text defaults and two global flags to the PDSSettings
    ''' row with ID 0, then refreshes the col* colour globals from objCameo.
    ''' </summary>
    Friend Sub UpdatePDSSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        ' The same main-form capture as in UpdateFormSettings, so frmMain must exist when this
        ' runs, including when FactorySettings calls it.
        udtFormSettings.WindowState = CInt(frmMain.WindowState)
        udtFormSettings.formMainWidth = frmMain.Width
        udtFormSettings.formMainHeight = frmMain.Height
        udtFormSettings.formMainPt.X = frmMain.Location.X
        udtFormSettings.formMainPt.Y = frmMain.Location.Y

        'set defaults if the user has subsequently turned off settings file copies
        If udtFormSettings.formMainX = 0 Then udtFormSettings.formMainX = 200
        If udtFormSettings.formMainY = 0 Then udtFormSettings.formMainY = 100
        If udtFormSettings.formMainWidth = 0 Then udtFormSettings.formMainWidth = 1300
        If udtFormSettings.formMainHeight = 0 Then udtFormSettings.formMainHeight = 900

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            ' Only FontName is parameterised. SeamAll, TextHeight and TextAngle are formatted with
            ' the invariant culture so the decimal separator is a period: 0.5 stays 0.5 instead of
            ' becoming 0,5, which would add a column separator to the SET list on a comma-decimal
            ' system. Colours go in as ARGB integers and Justify as its enum integer.
            Dim sSQL As String = "UPDATE PDSSettings SET " &
            "FontName = @FontName" &
            ", ShowSuperTips = '" & udtGlobal.ShowSuperTips &
            "', CEWidth = " & objCameo.CEWidth &
            ", CEStyle = " & objCameo.CEStyle &
            ", CEColor = " & objCameo.CEColor.ToArgb &
            ", SEWidth = " & objCameo.SEWidth &
            ", SEStyle = " & objCameo.SEStyle &
            ", SEColor = " & objCameo.SEColor.ToArgb &
            ", COWidth = " & objCameo.COWidth &
            ", COStyle = " & objCameo.COStyle &
            ", COColor = " & objCameo.COColor.ToArgb &
            ", IEWidth = " & objCameo.IEWidth &
            ", IEStyle = " & objCameo.IEStyle &
            ", IEColor = " & objCameo.IEColor.ToArgb &
            ", DEStyle = " & objCameo.DEStyle &
            ", DEWidth = " & objCameo.DEWidth &
            ", DEColor = " & objCameo.DEColor.ToArgb &
            ", GEStyle = " & objCameo.GEStyle &
            ", GEWidth = " & objCameo.GEWidth &
            ", GEColor = " & objCameo.GEColor.ToArgb &
            ", GRStyle = " & objCameo.GRStyle &
            ", GRWidth = " & objCameo.GRWidth &
            ", GRColor = " & objCameo.GRColor.ToArgb &
            ", STStyle = " & objCameo.STStyle &
            ", STWidth = " & objCameo.STWidth &
            ", STColor = " & objCameo.STColor.ToArgb &
            ", PLStyle = " & objCameo.PLStyle &
            ", PLWidth = " & objCameo.PLWidth &
            ", PLColor = " & objCameo.PLColor.ToArgb &
            ", FEStyle = " & objCameo.FLStyle &
            ", FEWidth = " & objCameo.FLWidth &
            ", FEColor = " & objCameo.FLColor.ToArgb &
            ", MLStyle = " & objCameo.MLStyle &
            ", MLWidth = " & objCameo.MLWidth &
            ", MLColor = " & objCameo.MLColor.ToArgb &
            ", NEWidth = " & objCameo.NEWidth &
            ", NEColor = " & objCameo.NEColor.ToArgb &
            ", DHWidth = " & objCameo.DHWidth &
            ", DHColor = " & objCameo.DHColor.ToArgb &
            ", SYWidth = " & objCameo.SYWidth &
            ", SYColor = " & objCameo.SYColor.ToArgb &
            ", SeamAll = " & udtGlobal.SeamAll.ToString(CultureInfo.InvariantCulture) &
            ", TextHeight = " & udtText.TextHeight.ToString(CultureInfo.InvariantCulture) &
            ", TextAngle = " & udtText.TextAngle.ToString(CultureInfo.InvariantCulture) &
            ", TextColor = " & udtText.TextColor.ToArgb &
            ", Justify = " & CInt(udtText.Justify) & " WHERE ID = 0"

            theCommand.CommandText = sSQL
            theCommand.Parameters.AddWithValue("@FontName", If(udtText.FontName, String.Empty))
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

        'this is always done last
        colSewLines = objCameo.SEColor
        ' The same category-to-colour mapping as in LoadPDSSettings. It runs after the Finally,
        ' whether or not the write succeeded.
        colBoundary = objCameo.CEColor
        colInternalLine = objCameo.IEColor
        colInternalCutOut = objCameo.COColor
        colDartLeg = objCameo.DEColor
        colGrainline = objCameo.GEColor
        colBiasGrainline = objCameo.GEColor
        colGradeLine = objCameo.GRColor
        colStripeLine = objCameo.STColor
        colPlaidLine = objCameo.PLColor
        colMirrorLine = objCameo.MLColor
        colFoldline = objCameo.FLColor
        colNotches = objCameo.NEColor
        colDrillHole = objCameo.DHColor
        colSymbols = objCameo.SYColor

    End Sub

    ''' <summary>
    ''' Writes only the default drawing object's style, colour, width and type to the Line columns
    ''' read by LoadPDSSettings. Obj.Layer is not stored.
    ''' </summary>
    Friend Sub UpdateDefaultObjectSettings()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim theCommand As New SqlCeCommand

        Try
            theCommand.Connection = theConnection
            theConnection.Open()

            Dim sSQL As String = "UPDATE PDSSettings SET " &
                   "LineStyle = " & Obj.Style &
                   ", LineColor = " & Obj.Color.ToArgb &
                   ", LineWidth = " & Obj.Width &
                   ", LineType = " & Obj.Type &
                   " WHERE ID = 0"

            theCommand.CommandText = sSQL
            theCommand.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the category colours, most styles and widths, and the default object to built-in
    ''' values, then saves them. Stripe and plaid keep their current style and width; only their
    ''' colours are reset.
    ''' </summary>
    Friend Sub FactorySettings()

        objCameo.CEColor = Color.DarkOliveGreen
        objCameo.SEColor = Color.DarkBlue
        objCameo.IEColor = Color.MediumSlateBlue
        objCameo.COColor = Color.MediumOrchid
        objCameo.DEColor = Color.Chocolate
        objCameo.GEColor = Color.Black
        objCameo.GRColor = Color.DarkGoldenrod
        objCameo.STColor = Color.HotPink
        objCameo.PLColor = Color.DarkSeaGreen
        objCameo.NEColor = Color.Black
        objCameo.DHColor = Color.DarkOrchid
        objCameo.SYColor = Color.DodgerBlue
        objCameo.FLColor = Color.GreenYellow
        objCameo.MLColor = Color.Gray

        'styles
        objCameo.CEStyle = 0
        objCameo.SEStyle = 0
        objCameo.COStyle = 0
        objCameo.IEStyle = 0
        objCameo.GEStyle = 0
        objCameo.GRStyle = 0
        objCameo.FLStyle = 0
        objCameo.MLStyle = 0
        objCameo.DEStyle = 0

        'widths
        objCameo.CEWidth = 0
        objCameo.SEWidth = 0
        objCameo.COWidth = 0
        objCameo.IEWidth = 0
        objCameo.GEWidth = 0
        objCameo.GRWidth = 0
        objCameo.FLWidth = 0
        objCameo.MLWidth = 0
        objCameo.DEWidth = 0
        objCameo.DHWidth = 0
        objCameo.NEWidth = 0
        objCameo.SYWidth = 0

        ' The default drawing object takes the sew-line colour, width and style, with type and
        ' layer both set to 14.
        Obj.Color = objCameo.SEColor
        Obj.Width = objCameo.SEWidth
        Obj.Style = objCameo.SEStyle
        Obj.Type = 14
        Obj.Layer = 14
        ' TempObj is given the same five values, so both objects start out identical.
        TempObj.Color = Obj.Color
        TempObj.Width = Obj.Width
        TempObj.Style = Obj.Style
        TempObj.Layer = Obj.Layer
        TempObj.Type = Obj.Type

        ' PDSSettings is written before the Line columns. The first call also refreshes the col*
        ' globals and reads frmMain's geometry.
        Call UpdatePDSSettings()
        Call UpdateDefaultObjectSettings()

    End Sub

    ''' <summary>
    ''' Reads the primary screen's full bounds, including any taskbar area. Other monitors are not
    ''' considered.
    ''' </summary>
    Friend Sub GetScreenResolution()

        'get user screen resolution
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

    ''' <summary>
    ''' Reads the CompanyInfo row with ID 0 into udtCompany, skipping null columns. An empty result
    ''' leaves every field unchanged.
    ''' </summary>
    Friend Sub LoadCompanyInfo()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim theAdapter As SqlCeDataAdapter = Nothing

        Try

            sSQL = "SELECT * FROM CompanyInfo WHERE ID = 0"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            If theTable.Rows.Count = 0 Then
                'no saved records
            Else
                thisRow = theTable.Rows(0)
                If Not DBNull.Value.Equals(thisRow("Company")) Then udtCompany.Name = thisRow("Company")
                If Not DBNull.Value.Equals(thisRow("Address1")) Then udtCompany.Address1 = thisRow("Address1")
                If Not DBNull.Value.Equals(thisRow("Address2")) Then udtCompany.Address2 = thisRow("Address2")
                If Not DBNull.Value.Equals(thisRow("City")) Then udtCompany.City = thisRow("City")
                If Not DBNull.Value.Equals(thisRow("State")) Then udtCompany.State = thisRow("State")
                If Not DBNull.Value.Equals(thisRow("ZipCode")) Then udtCompany.ZipCode = thisRow("ZipCode")
                If Not DBNull.Value.Equals(thisRow("Country")) Then udtCompany.Country = thisRow("Country")
                If Not DBNull.Value.Equals(thisRow("Website")) Then udtCompany.Website = thisRow("Website")
                If Not DBNull.Value.Equals(thisRow("Phone")) Then udtCompany.Phone = thisRow("Phone")
                If Not DBNull.Value.Equals(thisRow("Fax")) Then udtCompany.Fax = thisRow("Fax")
                If Not DBNull.Value.Equals(thisRow("Contact")) Then udtCompany.Contact = thisRow("Contact")
                If Not DBNull.Value.Equals(thisRow("Email")) Then udtCompany.Email = thisRow("Email")
                If Not DBNull.Value.Equals(thisRow("Logo")) Then udtCompany.Logo = thisRow("Logo")

            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the season filter combo with All first, followed by each Season value in the order
    ''' the table returns them.
    ''' </summary>
    Friend Sub LoadShowSeasonCombo()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim i As Integer
        Dim theAdapter As SqlCeDataAdapter = Nothing

        Try

            sSQL = "SELECT * FROM Seasons"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            cboShowSeason.Properties.Items.Clear()
            cboShowSeason.Properties.Items.Add("All")

            ' i starts at 0 and advances once per pass, so Rows(i) is the same row the For Each
            ' has just given. A null Season makes CStr throw, which stops the list at that row.
            For Each thisRow In theTable.Rows
                thisRow = theTable.Rows(i)
                cboShowSeason.Properties.Items.Add(CStr(thisRow("Season")))
                i = i + 1
            Next

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the garment filter combo with All first, then lists only the garment types whose
    ''' BodyType matches the one loaded by LoadSettings. For example, with BodyType 2, rows marked 1
    ''' are skipped.
    ''' </summary>
    Friend Sub LoadShowGarmentTypeCombo()

        Dim theConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim theTable As DataTable = New DataTable
        Dim thisRow As DataRow
        Dim i As Integer
        Dim theAdapter As SqlCeDataAdapter = Nothing

        Try

            sSQL = "SELECT * FROM GarmentType"
            theAdapter = New SqlCeDataAdapter(sSQL, theConnection)
            theAdapter.Fill(theTable)

            cboShowGarment.Properties.Items.Clear()
            cboShowGarment.Properties.Items.Add("All")
            For Each thisRow In theTable.Rows
                thisRow = theTable.Rows(i)
                ' CInt forces the stored body type to an integer before comparing, so a null
                ' BodyType in any row throws and ends the list there.
                If CInt(thisRow("BodyType")) = udtGlobal.BodyType Then
                    cboShowGarment.Properties.Items.Add(CStr(thisRow("GarmentType")))
                End If
                i = i + 1
            Next

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        Finally
            theTable.Dispose()
            theConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the Databases, Patterns and Styles folders into matching subfolders of the backup
    ''' path. The backup root is never created here, so nothing is copied unless it already exists.
    ''' </summary>
    Friend Sub AutoBackupFiles()

        Try

            Dim sBackUpDir As String
            Dim sDirectory As String

            sBackUpDir = udtFilePaths.BackUpPath

            'update all databases
            If Directory.Exists(sBackUpDir) Then

                ' The wait cursor is reset on the normal path below and also in the Catch, so it
                ' cannot stay set after an error.
                frmMain.Cursor = Cursors.WaitCursor

                'folder one
                sDirectory = gsSystemPath & "\Databases\"
                ' The backup subfolder is created before the source is checked, so a missing
                ' source still leaves an empty folder in the backup. DirectoryInfo.Name ignores
                ' the trailing backslash and gives the bare folder name.
                Dim theNewChildDirectory As DirectoryInfo = Directory.CreateDirectory(sBackUpDir & "\" & New DirectoryInfo(sDirectory).Name)
                If Directory.Exists(sDirectory) Then
                    Call CopyFilesAndFolders(New DirectoryInfo(sDirectory), theNewChildDirectory)
                End If

                'folder two
                sDirectory = gsSystemPath & "\Patterns\"
                theNewChildDirectory = Directory.CreateDirectory(sBackUpDir & "\" & New DirectoryInfo(sDirectory).Name)
                If Directory.Exists(sDirectory) Then
                    Call CopyFilesAndFolders(New DirectoryInfo(sDirectory), theNewChildDirectory)
                End If

                'folder three
                sDirectory = gsSystemPath & "\Styles\"
                theNewChildDirectory = Directory.CreateDirectory(sBackUpDir & "\" & New DirectoryInfo(sDirectory).Name)
                If Directory.Exists(sDirectory) Then
                    Call CopyFilesAndFolders(New DirectoryInfo(sDirectory), theNewChildDirectory)
                End If

                frmMain.Cursor = Cursors.Default

            End If

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            ' Errors are reported without a dialog, matching the caller UpdateSettings' own
            ' Settings write.
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' In retail mode, saves the active drawing into gsBackUpPath. This is a different variable
    ''' from udtFilePaths.BackUpPath, which AutoBackupFiles uses.
    ''' </summary>
    Friend Sub AutoSavePDS()

        'saves the as-is PDS file so the session is same as when the user shut down Cameo
        Dim sFileName As String
        Dim sFile As String

        Try
            'retail mode only
            If gbRetailMode Then
                ' A drawing that has no name yet is saved as Drawing 1. Either test on its own
                ' would catch Nothing, since VB treats Nothing as equal to an empty string.
                If gsDrawingName = String.Empty Or gsDrawingName Is Nothing Then gsDrawingName = "Drawing 1"

                sFileName = GetFileNameWithoutExtension(gsDrawingName)

                ' gsBackUpPath is joined directly to the name, so it must end with a path
                ' separator. If the name comes back as Jacket and the folder is D:\Backup\, the
                ' file becomes D:\Backup\Jacket.pat.
                sFile = gsBackUpPath & sFileName & ".pat"

                ' Nothing is saved if the backup folder is missing, and no error is raised in that
                ' case.
                If Directory.Exists(gsBackUpPath) Then gActiveCAD.SaveLAS(sFile)

            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
