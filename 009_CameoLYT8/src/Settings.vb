' Reads and writes the application's saved settings, which live in SQL Server Compact databases.
' The loaders copy the first row of each settings table into shared module-level structures, and
' the update routines write those structures back on exit. GetDataSources must run first, because
' every other routine here opens its connection from the gsStylesData string it builds.
' LoadSettings fills the general, unit and print values, then calls the config, file path, form,
' report and layout loaders in a fixed order, and finally records the screen size. UpdateSettings
' writes file paths, form geometry and layout values back, then, in retail mode, copies the
' database, pattern and style folders to the backup path.
Imports System.Data.SqlServerCe
Imports System.IO

Module Settings

    ''' <summary>
    ''' Builds the three connection strings from gsSystemPath and gsChartsExt, so both must already
    ''' hold their values. For a system path P and extension E, the styles string reads "Data
    ''' Source=P\Databases\&lt;name&gt;E;Password=&lt;code&gt;;". The grading string follows the
    ''' same pattern. The materials string has no password clause. The backup path is set under the
    ''' user's Personal (Documents) folder, and AutoBackupFiles later checks that this folder
    ''' exists.
    ''' </summary>
    Friend Sub GetDataSources()

        '***
        ' Purpose:   This routine sets the database connection strings - all
        '            databases are password protected.
        '
        ' Called by: Sub GetApplicationDirectories, frmCompany.cmdOK_Click
        '
        ' Calls:     GetCodes
        '***
        Dim sCode As String = ""
        Dim lSubCode As Integer = 0

        'Create connection strings for DBs
        GetCodes(sCode, lSubCode)

        ' The password clause uses whatever sCode holds after the GetCodes call above, and the
        ' same value is used for both the styles and grading databases.
        gsStylesData = "Data Source=" & gsSystemPath & "\Databases\" & "CameoStyles" & gsChartsExt & ";Password=" & sCode & ";"
        gsGradingData = "Data Source=" & gsSystemPath & "\Databases\" & "CameoGrading" & gsChartsExt & ";Password=" & sCode & ";"
        gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\" & "CameoMaterials" & gsChartsExt

        'Set Automatic Backup Path for directories
        udtFilePaths.BackUpPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\GarleZo\Cameo"

    End Sub

    ''' <summary>
    ''' Loads the Settings table into udtGlobal and udtPrint, derives the unit display values, and
    ''' then calls the other loaders. Only row 0 is read. A null column leaves the existing field
    ''' value untouched. The unit block sits after End Try, so it runs even when the table is empty
    ''' or the query fails. In that case it falls back to inches unless iUnits already equals 1.
    ''' </summary>
    Friend Sub LoadSettings()

        '***
        ' Purpose:    This function loads the settings to the system
        '
        ' Called by:  Sub Form_Load

        ' Calls:      LoadConfigSettings, LoadFilePaths, LoadFormSettings,
        '             LoadReportSettings, LoadLayoutSettings,
        '             GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        ' Set before the Try, so the help module is assigned even if the Settings query fails.
        udtGlobal.HelpModule = "LYT"

        Try

            sSQL = "SELECT * FROM Settings"

            ' The adapter gets a closed connection. Fill opens it for the query and closes it
            ' again afterwards, so no explicit Open is needed here or in the other loaders that
            ' use this pattern.
            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' On an empty table, Exit Try jumps to Finally and then past End Try. The unit setup
            ' and the remaining loaders still run, using whatever values the globals already hold.
            If taStyles.Rows.Count = 0 Then Exit Try


            ' Only the first row is used. Any further rows in Settings are ignored.
            dRow = taStyles.Rows.Item(0)


            If Not IsDBNull(dRow("Name")) Then
                ' Each assignment from dRow relies on implicit conversion from Object to the
                ' field's type. A column value that cannot convert raises an error and skips every
                ' later column in this row.
                udtGlobal.Name = dRow("Name")
            End If

            If Not IsDBNull(dRow("Email")) Then
                udtGlobal.Email = dRow("Email")
            End If

            If Not IsDBNull(dRow("Telephone")) Then
                udtGlobal.Telephone = dRow("Telephone")
            End If

            If Not IsDBNull(dRow("SessionCode")) Then
                udtGlobal.SessionCode = dRow("SessionCode")
            End If

            If Not IsDBNull(dRow("LastUpdate")) Then
                udtGlobal.LastUpdate = dRow("LastUpdate")
            End If

            If Not IsDBNull(dRow("Units")) Then
                ' Units picks the measurement system used below: the value 1 selects centimetres,
                ' and any other value selects inches.
                udtGlobal.iUnits = dRow("Units")
            End If

            If Not IsDBNull(dRow("SkinName")) Then
                udtGlobal.SkinName = dRow("SkinName")
            End If

            If Not IsDBNull(dRow("BodyType")) Then
                udtGlobal.BodyType = dRow("BodyType")
            End If

            If Not IsDBNull(dRow("TouchMode")) Then
                udtGlobal.TouchMode = dRow("TouchMode")
            End If

            If Not IsDBNull(dRow("OptionalData")) Then
                udtGlobal.OptionalDataFlag = dRow("OptionalData")
            End If

            If Not IsDBNull(dRow("AllToBlack")) Then
                udtPrint.AllToBlack = dRow("AllToBlack")
            End If

            If Not IsDBNull(dRow("PrintMarks")) Then
                ' PrintMarks is also read from LayoutSettings in LoadLayoutSettings, which runs
                ' later. A non-null value there overrides the value read here.
                udtPrint.PrintMarks = dRow("PrintMarks")
            End If

            If Not IsDBNull(dRow("LineWidth")) Then
                udtPrint.LineWidth = dRow("LineWidth")
            End If


        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

        Obj.Layer = 46
        ' Each stripe array is re-created with an upper bound of 10, so it holds 11 elements
        ' (indices 0 to 10). Any earlier contents are discarded.
        ReDim udtStripe.WidthColor(10)
        ReDim udtStripe.LengthColor(10)
        ReDim udtStripe.StripeLength(10)
        ReDim udtStripe.StripeWidth(10)

        ' With iUnits = 1, the factor 2.54 converts inches to centimetres (10 in × 2.54 = 25.4
        ' cm), and labels read cm and m. Otherwise the factor is 1 and labels read in and yds.
        ' RoundUnits is 1 in the metric case and 3 for inches.
        If udtGlobal.iUnits = 1 Then
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
            udtGlobal.sYdUnits = "m"

        Else
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
            udtGlobal.sYdUnits = "yds"
        End If

        ' The folder path ends with a backslash, so image file names can be appended directly.
        udtImagePath.Settings = gsSystemPath & "\Help\Images\StyleSettings\"

        'Load individual settings
        LoadConfigSettings()
        ' The order matters. LoadReportSettings must run after the Settings row is read, because
        ' it picks margins from udtGlobal.iUnits. LoadLayoutSettings runs after this method's own
        ' PrintMarks read, so its value wins.
        LoadFilePaths()
        LoadFormSettings()
        LoadReportSettings()
        LoadLayoutSettings()

        'Get screen resolution
        GetScreenResolution()

    End Sub

    ''' <summary>
    ''' Reads the first Config row into udtGlobal, udtShow and udtReminders. A null column keeps the
    ''' current value. The Finally block disposes both the table and the connection.
    ''' </summary>
    Friend Sub LoadConfigSettings()

        '***
        ' Purpose:    This function loads the config table
        '
        ' Called by:  Sub Form_Load

        ' Calls:      GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable
        Dim dRow As DataRow

        Try

            sSQL = "SELECT * FROM Config"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' With no Config rows, control goes straight to Finally and none of the fields change.
            If taStyles.Rows.Count = 0 Then Exit Try


            dRow = taStyles.Rows.Item(0)

            'Global
            If Not IsDBNull(dRow("LaunchInstance")) Then
                udtGlobal.LaunchInstance = dRow("LaunchInstance")
            End If


            'udtShow
            If Not IsDBNull(dRow("StylesExpand")) Then
                udtShow.StylesExpand = dRow("StylesExpand")
            End If


            'udtDisplay
            'values placed after form1 is loaded

            'udtReminders
            If Not IsDBNull(dRow("RemindPrintMarks")) Then
                ' The reminder columns carry a Remind prefix in the table, but they map to
                ' unprefixed fields of udtReminders.
                udtReminders.PrintMarks = dRow("RemindPrintMarks")
            End If

            If Not IsDBNull(dRow("RemindPrintPDF")) Then
                udtReminders.PrintPDF = dRow("RemindPrintPDF")
            End If

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

            ' Disposing the connection is harmless here because Fill has already closed it.
            sConn.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reads the last-used report and CAD folders from the first FilePaths row. Null columns leave
    ''' the fields as they are. UpdateFilePaths substitutes the Patterns folder for an empty CAD
    ''' path when saving.
    ''' </summary>
    Friend Sub LoadFilePaths()

        '***
        ' Purpose:    This function loads the file paths table
        '
        ' Called by:  Sub LoadSettings

        ' Calls:      GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        Try

            sSQL = "SELECT * FROM FilePaths"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' An empty FilePaths table leaves all four path fields unchanged.
            If taStyles.Rows.Count = 0 Then Exit Try


            dRow = taStyles.Rows.Item(0)

            'udtFilePaths
            If Not IsDBNull(dRow("LastReportSavePath")) Then
                udtFilePaths.LastReportSavePath = dRow("LastReportSavePath")
            End If

            If Not IsDBNull(dRow("LastReportOpenPath")) Then
                udtFilePaths.LastReportOpenPath = dRow("LastReportOpenPath")
            End If

            If Not IsDBNull(dRow("LastCADSavePath")) Then
                udtFilePaths.LastCADSavePath = dRow("LastCADSavePath")
            End If

            If Not IsDBNull(dRow("LastCADOpenPath")) Then
                udtFilePaths.LastCADOpenPath = dRow("LastCADOpenPath")
            End If

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reads saved window placement for the main, help, docker, text and tape measure windows, and
    ''' replaces out-of-range values with defaults. It then packs the X/Y and width/height pairs
    ''' into the Point and Size fields. WindowState is set to Normal before the query, so an empty
    ''' table or a null column leaves the window state normal.
    ''' </summary>
    Friend Sub LoadFormSettings()

        '***
        ' Purpose:    This function loads the forms data table
        '
        ' Called by:  Sub Form_Load

        ' Calls:      GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        'Inits
        udtFormSettings.WindowState = FormWindowState.Normal

        Try

            sSQL = "SELECT * FROM FormSettings"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' Unlike LoadSettings, an empty table does not leave the Try here. The default and
            ' packing steps below still run, so the Point and Size fields are built even when no
            ' row was saved.
            If taStyles.Rows.Count <> 0 Then

                dRow = taStyles.Rows.Item(0)


                'udtFormSettings
                If Not IsDBNull(dRow("WindowState")) Then
                    ' WindowState is stored as the numeric value of FormWindowState: 0 Normal, 1
                    ' Minimized, 2 Maximized. UpdateFormSettings never saves 1.
                    udtFormSettings.WindowState = dRow("WindowState")
                End If

                'frmMain
                If Not IsDBNull(dRow("formMainX")) Then
                    udtFormSettings.formMainX = dRow("formMainX")
                End If

                If Not IsDBNull(dRow("formMainY")) Then
                    udtFormSettings.formMainY = dRow("formMainY")
                End If

                If Not IsDBNull(dRow("formMainWidth")) Then
                    udtFormSettings.formMainWidth = dRow("formMainWidth")
                End If

                If Not IsDBNull(dRow("formMainHeight")) Then
                    udtFormSettings.formMainHeight = dRow("formMainHeight")
                End If


                'Help Window
                If Not IsDBNull(dRow("formHelpX")) Then
                    udtFormSettings.formHelpX = dRow("formHelpX")
                End If

                If Not IsDBNull(dRow("formHelpY")) Then
                    udtFormSettings.formHelpY = dRow("formHelpY")
                End If

                If Not IsDBNull(dRow("formHelpWidth")) Then
                    udtFormSettings.formHelpWidth = dRow("formHelpWidth")
                End If

                If Not IsDBNull(dRow("formHelpHeight")) Then
                    udtFormSettings.formHelpHeight = dRow("formHelpHeight")
                End If

                'frmDockers
                If Not IsDBNull(dRow("formDockerX")) Then
                    udtFormSettings.formDockerX = dRow("formDockerX")
                End If

                If Not IsDBNull(dRow("formDockerY")) Then
                    udtFormSettings.formDockerY = dRow("formDockerY")
                End If

                'frmTextEdit
                If Not IsDBNull(dRow("formTextX")) Then
                    udtFormSettings.formTextX = dRow("formTextX")
                End If

                If Not IsDBNull(dRow("formTextY")) Then
                    udtFormSettings.formTextY = dRow("formTextY")
                End If

                'frmTapeMeas
                If Not IsDBNull(dRow("formTapeMeasX")) Then
                    udtFormSettings.formTapeMeasX = dRow("formTapeMeasX")
                End If

                If Not IsDBNull(dRow("formTapeMeasY")) Then
                    udtFormSettings.formTapeMeasY = dRow("formTapeMeasY")
                End If

            End If


            'Initialize if not saved
            If udtFormSettings.formMainX < 0 Then
                ' A negative main-window coordinate counts as unsaved and is replaced. For
                ' example, a stored formMainX of -8 becomes 200. Zero and positive values are
                ' kept.
                udtFormSettings.formMainX = 200
            End If

            If udtFormSettings.formMainY < 0 Then
                udtFormSettings.formMainY = 100
            End If

            If udtFormSettings.formMainWidth < 0 Then
                udtFormSettings.formMainWidth = 1300
            End If

            If udtFormSettings.formMainHeight < 0 Then
                udtFormSettings.formMainHeight = 900
            End If

            If udtFormSettings.formHelpX < 0 Then
                udtFormSettings.formHelpX = 200
            End If

            If udtFormSettings.formHelpY < 0 Then
                udtFormSettings.formHelpY = 200
            End If

            If udtFormSettings.formHelpWidth < 200 Then
                ' Help window sizes use a threshold of 200 instead of 0. A stored width of 150
                ' becomes 1000, and a stored height of 150 becomes 800.
                udtFormSettings.formHelpWidth = 1000
            End If

            If udtFormSettings.formHelpHeight < 200 Then
                udtFormSettings.formHelpHeight = 800
            End If

            ' The Size and Point fields are rebuilt from the separate numbers. Docker, text and
            ' tape measure positions get no defaults, so their values pass through as stored.
            udtFormSettings.formMainSize = New Size(udtFormSettings.formMainWidth, udtFormSettings.formMainHeight)
            udtFormSettings.formMainPt = New Point(udtFormSettings.formMainX, udtFormSettings.formMainY)
            udtFormSettings.formHelpSize = New Size(udtFormSettings.formHelpWidth, udtFormSettings.formHelpHeight)
            udtFormSettings.formHelpPt = New Point(udtFormSettings.formHelpX, udtFormSettings.formHelpY)
            udtFormSettings.formDockerPt = New Point(udtFormSettings.formDockerX, udtFormSettings.formDockerY)
            udtFormSettings.formTextPt = New Point(udtFormSettings.formTextX, udtFormSettings.formTextY)
            udtFormSettings.formTapeMeasPt = New Point(udtFormSettings.formTapeMeasX, udtFormSettings.formTapeMeasY)


        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reads the first ReportSettings row into udtGuideText: divider options, colours, fonts, font
    ''' sizes and the bullet symbol. Colour columns hold 32-bit ARGB integers that Color.FromArgb
    ''' turns into colours; for example, -16777216 (0xFF000000) gives opaque black. Margins, the
    ''' image-divider flag and SetSectionDividerStyles are applied after the row, even when the
    ''' table is empty.
    ''' </summary>
    Friend Sub LoadReportSettings()

        '***
        ' Purpose:    This function loads the grading settings to the system
        '             if available
        '
        ' Called by:  Sub Form_Load

        ' Calls:      None - not included with this module
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        Try

            sSQL = "SELECT * FROM ReportSettings"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            If taStyles.Rows.Count <> 0 Then

                dRow = taStyles.Rows.Item(0)

                If Not IsDBNull(dRow("IncludeSectionDividers")) Then
                    udtGuideText.IncludeSectionDividers = dRow("IncludeSectionDividers")
                End If

                If Not IsDBNull(dRow("iSectionDividerStyle")) Then
                    udtGuideText.iSectionDividerStyle = dRow("iSectionDividerStyle")
                End If

                If Not IsDBNull(dRow("SectionDividerColor")) Then
                    ' The integer form keeps the alpha channel, so a colour saved with partial
                    ' transparency comes back with it.
                    udtGuideText.cSectionDividerColor = Color.FromArgb(dRow("SectionDividerColor"))
                End If

                If Not IsDBNull(dRow("SectionDividerFontSize")) Then
                    udtGuideText.SectionDividerFontSize = dRow("SectionDividerFontSize")
                End If

                If Not IsDBNull(dRow("SectionTitleColor")) Then
                    udtGuideText.cSectionTitleColor = Color.FromArgb(dRow("SectionTitleColor"))
                End If

                If Not IsDBNull(dRow("StepLabelColor")) Then
                    udtGuideText.cStepLabelColor = Color.FromArgb(dRow("StepLabelColor"))
                End If

                If Not IsDBNull(dRow("BodyColor")) Then
                    udtGuideText.cBodyColor = Color.FromArgb(dRow("BodyColor"))
                End If

                If Not IsDBNull(dRow("TableBodyColor")) Then
                    udtGuideText.cTableBodyColor = Color.FromArgb(dRow("TableBodyColor"))
                End If

                If Not IsDBNull(dRow("BulletColor")) Then
                    udtGuideText.cBulletColor = Color.FromArgb(dRow("BulletColor"))
                End If


                If Not IsDBNull(dRow("SectionTitleFont")) Then
                    udtGuideText.sSectionTitleFont = dRow("SectionTitleFont")
                End If

                If Not IsDBNull(dRow("StepLabelFont")) Then
                    udtGuideText.sStepLabelFont = dRow("StepLabelFont")
                End If

                If Not IsDBNull(dRow("BodyFont")) Then
                    udtGuideText.sBodyFont = dRow("BodyFont")
                End If

                If Not IsDBNull(dRow("TableBodyFont")) Then
                    udtGuideText.sTableBodyFont = dRow("TableBodyFont")
                End If

                If Not IsDBNull(dRow("BulletFont")) Then
                    udtGuideText.sBulletFont = dRow("BulletFont")
                End If


                If Not IsDBNull(dRow("SectionTitleFontSize")) Then
                    udtGuideText.SectionTitleFontSize = dRow("SectionTitleFontSize")
                End If

                If Not IsDBNull(dRow("StepLabelFontSize")) Then
                    udtGuideText.StepLabelFontSize = dRow("StepLabelFontSize")
                End If

                If Not IsDBNull(dRow("BodyFontSize")) Then
                    udtGuideText.BodyFontSize = dRow("BodyFontSize")
                End If

                If Not IsDBNull(dRow("TableBodyFontSize")) Then
                    udtGuideText.TableBodyFontSize = dRow("TableBodyFontSize")
                End If

                If Not IsDBNull(dRow("BulletFontSize")) Then
                    udtGuideText.BulletFontSize = dRow("BulletFontSize")
                End If


                If Not IsDBNull(dRow("BulletSymbol")) Then
                    udtGuideText.BulletSymbol = dRow("BulletSymbol")
                End If

            End If

            ' Margins come from udtGlobal.iUnits, which LoadSettings sets earlier. They are 13 on
            ' every side when iUnits is 1 and 0.5 otherwise, and the table has no column for them.
            If udtGlobal.iUnits = 1 Then
                udtGuideText.marginLeft = 13
                udtGuideText.marginRight = 13
                udtGuideText.marginTop = 13
                udtGuideText.marginBottom = 13

            Else
                udtGuideText.marginLeft = 0.5
                udtGuideText.marginRight = 0.5
                udtGuideText.marginTop = 0.5
                udtGuideText.marginBottom = 0.5

            End If

            ' IncludeImageDividers is set on every load rather than read from the table.
            udtGuideText.IncludeImageDividers = True

            ' Called after the row and margins are in place. It is inside the Try, so any error it
            ' raises is reported under this method's name.
            SetSectionDividerStyles()

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reads the first LayoutSettings row into udtText, udtConstraint, udtPrintInfo, udtPrint and
    ''' three module-level flags. Several columns map to fields with different names, such as ScaleX
    ''' to HorzScale, PrintRect to Rectangle and AllowFlipH to AllowHFlip. These pairings must stay
    ''' matched with UpdateLayoutSettings, which writes the same columns back.
    ''' </summary>
    Friend Sub LoadLayoutSettings()

        '***
        ' Purpose:    This function loads the layout settings to the system
        '
        ' Called by:  Sub LoadSettings

        ' Calls:      GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        ' Assigned again here, so the help module is also set when this loader is called outside
        ' LoadSettings.
        udtGlobal.HelpModule = "LYT"

        Try

            sSQL = "SELECT * FROM LayoutSettings"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' An empty LayoutSettings table leaves every text, constraint and print field
            ' unchanged.
            If taStyles.Rows.Count = 0 Then Exit Try


            dRow = taStyles.Rows.Item(0)

            'udtText
            If Not IsDBNull(dRow("FontName")) Then
                udtText.FontName = dRow("FontName")
            End If

            If Not IsDBNull(dRow("TextColor")) Then
                ' TextColor is stored as the ARGB integer that UpdateLayoutSettings writes with
                ' ToArgb, so FromArgb restores the same colour.
                udtText.TextColor = Color.FromArgb(dRow("TextColor"))
            End If

            If Not IsDBNull(dRow("TextHeight")) Then
                udtText.TextHeight = dRow("TextHeight")
            End If

            If Not IsDBNull(dRow("TextAngle")) Then
                udtText.TextAngle = dRow("TextAngle")
            End If

            If Not IsDBNull(dRow("TextJustify")) Then
                udtText.Justify = dRow("TextJustify")
            End If

            'udtConstraint
            If Not IsDBNull(dRow("AllowCopy")) Then
                udtConstraint.AllowCopy = dRow("AllowCopy")
            End If

            If Not IsDBNull(dRow("AllowFlip")) Then
                udtConstraint.AllowFlip = dRow("AllowFlip")
            End If

            If Not IsDBNull(dRow("AllowFlipH")) Then
                udtConstraint.AllowHFlip = dRow("AllowFlipH")
            End If

            If Not IsDBNull(dRow("AllowFlipV")) Then
                udtConstraint.AllowVFlip = dRow("AllowFlipV")
            End If

            If Not IsDBNull(dRow("AllowMirror")) Then
                udtConstraint.AllowMirror = dRow("AllowMirror")
            End If

            If Not IsDBNull(dRow("AllowMove")) Then
                udtConstraint.AllowMove = dRow("AllowMove")
            End If

            If Not IsDBNull(dRow("AllowRotate")) Then
                udtConstraint.AllowRotate = dRow("AllowRotate")
            End If

            If Not IsDBNull(dRow("AllowScale")) Then
                udtConstraint.AllowScale = dRow("AllowScale")
            End If

            If Not IsDBNull(dRow("AllowTilt")) Then
                udtConstraint.AllowTilt = dRow("AllowTilt")
            End If

            If Not IsDBNull(dRow("MaxTilt")) Then
                udtConstraint.MaxTilt = dRow("MaxTilt")
            End If

            If Not IsDBNull(dRow("MoveIncrement")) Then
                udtConstraint.MoveIncrement = dRow("MoveIncrement")
            End If

            If Not IsDBNull(dRow("RotateAngle")) Then
                udtConstraint.RotateAngle = dRow("RotateAngle")
            End If

            If Not IsDBNull(dRow("ScaleX")) Then
                ' ScaleX and ScaleY fill the horizontal and vertical scale fields.
                ' UpdateLayoutSettings writes them back to the same two columns.
                udtConstraint.HorzScale = dRow("ScaleX")
            End If

            If Not IsDBNull(dRow("ScaleY")) Then
                udtConstraint.VertScale = dRow("ScaleY")
            End If

            'udtPrintInfo
            If Not IsDBNull(dRow("PrintRect")) Then
                ' The print-info columns are written back by UpdateLayoutSettings as CStr
                ' parameters, with Nothing replaced by an empty string.
                udtPrintInfo.Rectangle = dRow("PrintRect")
            End If

            If Not IsDBNull(dRow("PrintData")) Then
                udtPrintInfo.PrintData = dRow("PrintData")
            End If

            If Not IsDBNull(dRow("PrintName")) Then
                udtPrintInfo.LayoutName = dRow("PrintName")
            End If

            If Not IsDBNull(dRow("PrintDate")) Then
                udtPrintInfo.LayoutDate = dRow("PrintDate")
            End If

            If Not IsDBNull(dRow("PrintWidth")) Then
                udtPrintInfo.Width = dRow("PrintWidth")
            End If

            If Not IsDBNull(dRow("PrintLength")) Then
                udtPrintInfo.Length = dRow("PrintLength")
            End If

            If Not IsDBNull(dRow("PrintFoldline")) Then
                udtPrintInfo.Foldline = dRow("PrintFoldline")
            End If

            If Not IsDBNull(dRow("PrintSpread")) Then
                udtPrintInfo.SpreadType = dRow("PrintSpread")
            End If

            If Not IsDBNull(dRow("PrintTop")) Then
                udtPrintInfo.TopSelvage = dRow("PrintTop")
            End If

            If Not IsDBNull(dRow("PrintBottom")) Then
                udtPrintInfo.BottomSelvage = dRow("PrintBottom")
            End If

            If Not IsDBNull(dRow("PrintStyles")) Then
                udtPrintInfo.StyleNums = dRow("PrintStyles")
            End If

            If Not IsDBNull(dRow("PrintSizes")) Then
                udtPrintInfo.SizeRanges = dRow("PrintSizes")
            End If

            If Not IsDBNull(dRow("PrintClients")) Then
                udtPrintInfo.Clients = dRow("PrintClients")
            End If

            If Not IsDBNull(dRow("PrintTotal")) Then
                udtPrintInfo.TotalPlaced = dRow("PrintTotal")
            End If

            If Not IsDBNull(dRow("PrintMaterial")) Then
                udtPrintInfo.MaterialName = dRow("PrintMaterial")
            End If

            If Not IsDBNull(dRow("PrintGroup")) Then
                udtPrintInfo.MaterialGroup = dRow("PrintGroup")
            End If

            If Not IsDBNull(dRow("PrintStripe")) Then
                udtPrintInfo.StripePlaid = dRow("PrintStripe")
            End If

            If Not IsDBNull(dRow("PrintEfficiency")) Then
                udtPrintInfo.Efficiency = dRow("PrintEfficiency")
            End If

            If Not IsDBNull(dRow("PrintNotes")) Then
                udtPrintInfo.Notes = dRow("PrintNotes")
            End If

            If Not IsDBNull(dRow("PrintCompany")) Then
                udtPrintInfo.CompanyInfo = dRow("PrintCompany")
            End If

            If Not IsDBNull(dRow("PrintMarks")) Then
                ' This overrides any PrintMarks value that LoadSettings read from the Settings
                ' table.
                udtPrint.PrintMarks = dRow("PrintMarks")
            End If

            'Global Variables
            If Not IsDBNull(dRow("RotateOnPlaceFlag")) Then
                ' These three values are module-level flags rather than structure fields.
                ' UpdateLayoutSettings writes them back as the text True or False.
                gbRotateOnPlace = dRow("RotateOnPlaceFlag")
            End If

            If Not IsDBNull(dRow("RotateAll")) Then
                gbRotateAllPatterns = dRow("RotateAll")
            End If

            If Not IsDBNull(dRow("LayAll")) Then
                gbLayAllPatterns = dRow("LayAll")
            End If


        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Writes the session's settings back and then optionally backs up files. The three updates
    ''' finish before AutoBackupFiles copies the Databases folder, so the backup includes this
    ''' session's settings. Each update catches its own errors, so a failure in one does not stop
    ''' the others or the backup.
    ''' </summary>
    Friend Sub UpdateSettings()

        '***
        ' Purpose:   This routine updates the various settings for the next sessions
        '
        ' Called by: Main.mnuExit_Click
        '
        ' Calls:     UpdateFilePaths, UpdateFormSettings, UpdateLayoutSettings,
        '            AutoBackupFiles
        '***

        UpdateFilePaths()
        UpdateFormSettings()
        UpdateLayoutSettings()

        'BACKUP FILES
        If gbRetailMode Then
            AutoBackupFiles()
        End If

    End Sub

    ''' <summary>
    ''' Writes the four path fields to the FilePaths row whose ID is 0. Empty CAD paths are first
    ''' replaced with the Patterns folder under gsSystemPath, both in memory and in the table.
    ''' </summary>
    Friend Sub UpdateFilePaths()

        '***
        ' Purpose:   Updates the file paths class
        '
        ' Called by: UpdateSettings
        '
        ' Calls:     GenerateError
        '***
        Dim cConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim cCmd As SqlCeCommand = New SqlCeCommand
        Dim sSQL As String

        ' VB's = treats Nothing as equal to "", so this also replaces a CAD path that was never
        ' set.
        If udtFilePaths.LastCADOpenPath = "" Then
            udtFilePaths.LastCADOpenPath = gsSystemPath & "\" & "Patterns"
        End If

        If udtFilePaths.LastCADSavePath = "" Then
            udtFilePaths.LastCADSavePath = gsSystemPath & "\" & "Patterns"
        End If

        Try

            cCmd.Connection = cConn
            cConn.Open()

            ' All four values are bound as parameters, so a path containing an apostrophe needs no
            ' escaping.
            sSQL = "UPDATE FilePaths SET LastReportOpenPath = @LastReportOpenPath" &
                                      ", LastReportSavePath = @LastReportSavePath" &
                                      ", LastCADSavePath = @LastCADSavePath" &
                                      ", LastCADOpenPath = @LastCADOpenPath" &
                                      " WHERE ID = " & 0

            cCmd.CommandText = sSQL
            ' If(x, "") sends an empty string whenever the field is Nothing.
            cCmd.Parameters.AddWithValue("@LastReportOpenPath", If(udtFilePaths.LastReportOpenPath, ""))
            cCmd.Parameters.AddWithValue("@LastReportSavePath", If(udtFilePaths.LastReportSavePath, ""))
            cCmd.Parameters.AddWithValue("@LastCADSavePath", If(udtFilePaths.LastCADSavePath, ""))
            cCmd.Parameters.AddWithValue("@LastCADOpenPath", If(udtFilePaths.LastCADOpenPath, ""))
            ' Only an existing row with ID 0 is changed. If no such row exists, nothing is written
            ' and no error is raised.
            cCmd.ExecuteNonQuery()

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            ' Close runs on success and on failure, and calling it on a connection that never
            ' opened has no effect.
            cConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Copies frmMain's current state, size and location into udtFormSettings, then writes them,
    ''' together with the help window values, to the FormSettings row with ID 0. Docker, text and
    ''' tape measure positions are not part of this update.
    ''' </summary>
    Friend Sub UpdateFormSettings()

        '***
        ' Purpose:   Updates the form settings class
        '
        ' Called by: UpdateSettings
        '***
        Dim cConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim cCmd As SqlCeCommand = New SqlCeCommand
        Dim sSQL As String

        udtFormSettings.WindowState = frmMain.WindowState
        udtFormSettings.formMainWidth = frmMain.Width
        udtFormSettings.formMainHeight = frmMain.Height
        ' The location is stored in formMainPt, while LoadFormSettings fills formMainX and
        ' formMainY and then rebuilds formMainPt from them. The saved formMainX and formMainY
        ' columns come from these Point coordinates.
        udtFormSettings.formMainPt.X = frmMain.Location.X
        udtFormSettings.formMainPt.Y = frmMain.Location.Y

        ' A minimized window is saved as Normal. Windows reports a minimized form at about
        ' (-32000, -32000), and on the next start LoadFormSettings resets those negative values to
        ' 200 and 100.
        If frmMain.WindowState = FormWindowState.Minimized Then
            udtFormSettings.WindowState = FormWindowState.Normal
        End If

        Try

            cCmd.Connection = cConn
            cConn.Open()

            ' The values are concatenated into the SQL text as numbers. For a maximized 1300 × 900
            ' window at (200, 100), the text reads "WindowState = 2, formMainX = 200, formMainY =
            ' 100, formMainWidth = 1300, ...".
            sSQL = "UPDATE FormSettings SET WindowState = " & udtFormSettings.WindowState &
                                      ", formMainX = " & udtFormSettings.formMainPt.X &
                                      ", formMainY = " & udtFormSettings.formMainPt.Y &
                                      ", formMainWidth = " & udtFormSettings.formMainWidth &
                                      ", formMainHeight = " & udtFormSettings.formMainHeight &
                                      ", formHelpX = " & udtFormSettings.formHelpPt.X &
                                      ", formHelpY = " & udtFormSettings.formHelpPt.Y &
                                      ", formHelpWidth = " & udtFormSettings.formHelpWidth &
                                      ", formHelpHeight = " & udtFormSettings.formHelpHeight &
                                      "WHERE ID = " & 0

            cCmd.CommandText = sSQL
            cCmd.ExecuteNonQuery()

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            cConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Writes the text, constraint, print-info, PrintMarks and flag values to the LayoutSettings
    ''' row with ID 0, matching LoadLayoutSettings column for column. The font name and print-info
    ''' fields are bound as parameters. The rest are placed directly into the SQL text.
    ''' </summary>
    Friend Sub UpdateLayoutSettings()

        '***
        ' Purpose:   Updates the layout settings class
        '
        ' Called by: UpdateSettings
        '
        ' Calls:     GenerateError
        '***
        Dim cConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim cCmd As SqlCeCommand = New SqlCeCommand
        Dim sSQL As String

        Try

            cCmd.Connection = cConn
            cConn.Open()

            ' Booleans are concatenated inside quotes, so VB writes the words True or False, as in
            ' AllowCopy = 'True'. MoveIncrement, TextAngle and TextHeight are formatted with the
            ' invariant culture, so 0.25 is written as 0.25 rather than 0,25 under a comma-decimal
            ' locale. TextColor goes in as its signed ARGB integer.
            sSQL = "UPDATE LayoutSettings SET FontName = @FontName" &
                                       ", AllowCopy = '" & udtConstraint.AllowCopy &
                                       "', AllowFlip = '" & udtConstraint.AllowFlip &
                                       "', AllowFlipH = '" & udtConstraint.AllowHFlip &
                                       "', AllowFlipV = '" & udtConstraint.AllowVFlip &
                                       "', AllowMirror = '" & udtConstraint.AllowMirror &
                                       "', AllowMove = '" & udtConstraint.AllowMove &
                                       "', AllowRotate = '" & udtConstraint.AllowRotate &
                                       "', AllowScale = '" & udtConstraint.AllowScale &
                                       "', AllowTilt = '" & udtConstraint.AllowTilt &
                                       "', MoveIncrement = " & udtConstraint.MoveIncrement.ToString(Globalization.CultureInfo.InvariantCulture) &
                                       ", MaxTilt = " & udtConstraint.MaxTilt &
                                       ", RotateAngle = " & udtConstraint.RotateAngle &
                                       ", ScaleX = " & udtConstraint.HorzScale &
                                       ", ScaleY = " & udtConstraint.VertScale &
                                       ", PrintRect = @PrintRect" &
                                       ", PrintData = @PrintData" &
                                       ", PrintName = @PrintName" &
                                       ", PrintDate = @PrintDate" &
                                       ", PrintWidth = @PrintWidth" &
                                       ", PrintLength = @PrintLength" &
                                       ", PrintFoldline = @PrintFoldline" &
                                       ", PrintSpread = @PrintSpread" &
                                       ", PrintTop = @PrintTop" &
                                       ", PrintBottom = @PrintBottom" &
                                       ", PrintStyles = @PrintStyles" &
                                       ", PrintSizes = @PrintSizes" &
                                       ", PrintClients = @PrintClients" &
                                       ", PrintTotal = @PrintTotal" &
                                       ", PrintMaterial = @PrintMaterial" &
                                       ", PrintGroup = @PrintGroup" &
                                       ", PrintStripe = @PrintStripe" &
                                       ", PrintEfficiency = @PrintEfficiency" &
                                       ", PrintNotes = @PrintNotes" &
                                       ", PrintCompany = @PrintCompany" &
                                       ", PrintMarks = '" & udtPrint.PrintMarks &
                                       "', TextColor = " & udtText.TextColor.ToArgb &
                                       ", TextAngle = " & udtText.TextAngle.ToString(Globalization.CultureInfo.InvariantCulture) &
                                       ", TextHeight = " & udtText.TextHeight.ToString(Globalization.CultureInfo.InvariantCulture) &
                                       ", TextJustify = " & udtText.Justify &
                                       ", RotateOnPlaceFlag = '" & gbRotateOnPlace &
                                       "', RotateAll = '" & gbRotateAllPatterns &
                                       "', LayAll = '" & gbLayAllPatterns &
                                       "'WHERE ID = 0"

            cCmd.CommandText = sSQL
            cCmd.Parameters.AddWithValue("@FontName", If(udtText.FontName, ""))
            ' Each print field is converted with CStr, and when that yields Nothing it is replaced
            ' by an empty string before binding.
            cCmd.Parameters.AddWithValue("@PrintRect", If(CStr(udtPrintInfo.Rectangle), ""))
            cCmd.Parameters.AddWithValue("@PrintData", If(CStr(udtPrintInfo.PrintData), ""))
            cCmd.Parameters.AddWithValue("@PrintName", If(CStr(udtPrintInfo.LayoutName), ""))
            cCmd.Parameters.AddWithValue("@PrintDate", If(CStr(udtPrintInfo.LayoutDate), ""))
            cCmd.Parameters.AddWithValue("@PrintWidth", If(CStr(udtPrintInfo.Width), ""))
            cCmd.Parameters.AddWithValue("@PrintLength", If(CStr(udtPrintInfo.Length), ""))
            cCmd.Parameters.AddWithValue("@PrintFoldline", If(CStr(udtPrintInfo.Foldline), ""))
            cCmd.Parameters.AddWithValue("@PrintSpread", If(CStr(udtPrintInfo.SpreadType), ""))
            cCmd.Parameters.AddWithValue("@PrintTop", If(CStr(udtPrintInfo.TopSelvage), ""))
            cCmd.Parameters.AddWithValue("@PrintBottom", If(CStr(udtPrintInfo.BottomSelvage), ""))
            cCmd.Parameters.AddWithValue("@PrintStyles", If(CStr(udtPrintInfo.StyleNums), ""))
            cCmd.Parameters.AddWithValue("@PrintSizes", If(CStr(udtPrintInfo.SizeRanges), ""))
            cCmd.Parameters.AddWithValue("@PrintClients", If(CStr(udtPrintInfo.Clients), ""))
            cCmd.Parameters.AddWithValue("@PrintTotal", If(CStr(udtPrintInfo.TotalPlaced), ""))
            cCmd.Parameters.AddWithValue("@PrintMaterial", If(CStr(udtPrintInfo.MaterialName), ""))
            cCmd.Parameters.AddWithValue("@PrintGroup", If(CStr(udtPrintInfo.MaterialGroup), ""))
            cCmd.Parameters.AddWithValue("@PrintStripe", If(CStr(udtPrintInfo.StripePlaid), ""))
            cCmd.Parameters.AddWithValue("@PrintEfficiency", If(CStr(udtPrintInfo.Efficiency), ""))
            cCmd.Parameters.AddWithValue("@PrintNotes", If(CStr(udtPrintInfo.Notes), ""))
            cCmd.Parameters.AddWithValue("@PrintCompany", If(CStr(udtPrintInfo.CompanyInfo), ""))
            ' As in UpdateFilePaths, only the row with ID 0 is affected. A missing row means no
            ' change and no error.
            cCmd.ExecuteNonQuery()

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            cConn.Close()

        End Try

    End Sub

	''' <summary>
	''' Stores the full pixel size of the primary monitor, including the taskbar area. A 1920 × 1080
	''' display gives 1920 and 1080. Other monitors are not considered.
	''' </summary>
	Friend Sub GetScreenResolution()

		udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
		udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

	End Sub

    '---------- COMBO FILL PROCS  ----------------'
    Friend Sub LoadCompanyInfo()

        '***
        ' Purpose:    This function loads the company info
        '
        ' Called by:  Sub Form_Load

        ' Calls:      GenerateErrorMsg
        '***
        Dim sConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        ' Fills udtCompany from the first CompanyInfo row, skipping null columns. LoadSettings
        ' does not call this routine, so the company details load only when it is called on its
        ' own.
        Dim sSQL As String

        Dim daStyles As SqlCeDataAdapter
        Dim taStyles As DataTable = New DataTable

        Dim dRow As DataRow

        Try

            sSQL = "SELECT * FROM CompanyInfo"

            daStyles = New SqlCeDataAdapter(sSQL, sConn)
            daStyles.Fill(taStyles)

            ' With no company row, udtCompany keeps whatever values it already had.
            If taStyles.Rows.Count = 0 Then Exit Try


            dRow = taStyles.Rows.Item(0)

            'udtCompany
            If Not IsDBNull(dRow("Company")) Then
                udtCompany.Name = dRow("Company")
            End If

            If Not IsDBNull(dRow("Address1")) Then
                udtCompany.Address1 = dRow("Address1")
            End If

            If Not IsDBNull(dRow("Address2")) Then
                udtCompany.Address2 = dRow("Address2")
            End If

            If Not IsDBNull(dRow("City")) Then
                udtCompany.City = dRow("City")
            End If

            If Not IsDBNull(dRow("State")) Then
                udtCompany.State = dRow("State")
            End If

            If Not IsDBNull(dRow("ZipCode")) Then
                udtCompany.ZipCode = dRow("ZipCode")
            End If

            If Not IsDBNull(dRow("Country")) Then
                udtCompany.Country = dRow("Country")
            End If

            If Not IsDBNull(dRow("Website")) Then
                udtCompany.Website = dRow("Website")
            End If

            If Not IsDBNull(dRow("Phone")) Then
                udtCompany.Phone = dRow("Phone")
            End If

            If Not IsDBNull(dRow("Fax")) Then
                udtCompany.Fax = dRow("Fax")
            End If

            If Not IsDBNull(dRow("Contact")) Then
                udtCompany.Contact = dRow("Contact")
            End If

            If Not IsDBNull(dRow("Email")) Then
                udtCompany.Email = dRow("Email")
            End If

            If Not IsDBNull(dRow("Logo")) Then
                udtCompany.Logo = dRow("Logo")
            End If


        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taStyles.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds cboShowGarment with "All" as the first entry, followed by each garment type whose
    ''' BodyType equals udtGlobal.BodyType. For example, with BodyType 2 only rows with BodyType 2
    ''' are listed. It depends on BodyType already being loaded by LoadSettings.
    ''' </summary>
    Friend Sub LoadShowGarmentTypeCombo()

        '***
        ' Purpose:   This function will clear and reload the Garment Types
        '            selected in the Settings.
        '
        ' Called By: Form_Load, cboBodyType_SelectedValueChanged
        '***
        Dim cConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim taData As DataTable = New DataTable
        Dim drData As DataRow
        Dim i As Integer = 0

        Try

            sSQL = "SELECT * FROM GarmentType"

            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, cConn)
            da.Fill(taData)

            ' The list is cleared only after Fill succeeds, so a failed query leaves the previous
            ' entries in place.
            cboShowGarment.Properties.Items.Clear()
            'control
            cboShowGarment.Properties.Items.Add("All")

            For Each drData In taData.Rows

                ' i advances in step with the loop, so Rows(i) is the same row the For Each has
                ' just supplied.
                drData = taData.Rows(i)

                ' CInt on a null BodyType raises an error, which ends the loop and keeps the
                ' entries added up to that point.
                If CInt(drData("BodyType")) = udtGlobal.BodyType Then
                    cboShowGarment.Properties.Items.Add(CStr(drData("GarmentType")))
                End If

                i = i + 1

            Next

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taData.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds cboShowSeason with "All" first, followed by every Seasons row without filtering.
    ''' Three rows in the table give four entries.
    ''' </summary>
    Friend Sub LoadShowSeasonCombo()

        '***
        ' Purpose:   This function will clear and reload the Seasons selected
        '            in the Settings.
        '
        ' Called By: Form_Load, cboBodyType_SelectedValueChanged
        '***
        Dim cConn As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim taData As DataTable = New DataTable
        Dim drData As DataRow
        Dim i As Integer = 0

        Try

            sSQL = "SELECT * FROM Seasons"

            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, cConn)
            da.Fill(taData)

            ' As with the garment list, clearing waits until the query has returned its rows.
            cboShowSeason.Properties.Items.Clear()
            'control
            cboShowSeason.Properties.Items.Add("All")

            For Each drData In taData.Rows

                drData = taData.Rows(i)
                cboShowSeason.Properties.Items.Add(CStr(drData("Season")))
                i = i + 1

            Next

        Catch ex As Exception

            '*** Generate Error Msg
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        Finally

            taData.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Copies the Databases, Patterns and Styles folders under gsSystemPath into subfolders with
    ''' the same names under udtFilePaths.BackUpPath. Nothing happens unless the backup folder
    ''' already exists, because this routine does not create it. Errors go to GeneralErrorNoDialog
    ''' rather than the GeneralError used by the loaders.
    ''' </summary>
    Friend Sub AutoBackupFiles()

        Try

            Dim sNewPath As String = ""
            Dim sBackupPath = udtFilePaths.BackUpPath

            If Directory.Exists(sBackupPath) Then

                ' The wait cursor stays on frmMain for all three copies.
                frmMain.Cursor = Cursors.WaitCursor

                'Databases
                sNewPath = gsSystemPath & "\Databases\"
                ' DirectoryInfo.Name gives the last folder name even with the trailing backslash,
                ' so the target becomes BackUpPath\Databases. CreateDirectory returns the folder
                ' if it already exists and creates it otherwise. Because this happens before the
                ' source check, an empty target folder is left when the source is missing.
                Dim DirInfoDBs As DirectoryInfo = Directory.CreateDirectory(sBackupPath & "\" & New DirectoryInfo(sNewPath).Name)
                If Directory.Exists(sNewPath) Then
                    CopyFilesAndFolders(New DirectoryInfo(sNewPath), DirInfoDBs)
                End If

                'CAD Files
                sNewPath = gsSystemPath & "\Patterns\"
                ' Patterns follows the same steps, giving a target of BackUpPath\Patterns.
                Dim DirInfoCADs As DirectoryInfo = Directory.CreateDirectory(sBackupPath & "\" & New DirectoryInfo(sNewPath).Name)
                If Directory.Exists(sNewPath) Then
                    CopyFilesAndFolders(New DirectoryInfo(sNewPath), DirInfoCADs)
                End If

                'SMS Files
                sNewPath = gsSystemPath & "\Styles\"
                ' Styles follows the same steps, giving a target of BackUpPath\Styles.
                Dim DirInfoSMSs As DirectoryInfo = Directory.CreateDirectory(sBackupPath & "\" & New DirectoryInfo(sNewPath).Name)
                If Directory.Exists(sNewPath) Then
                    CopyFilesAndFolders(New DirectoryInfo(sNewPath), DirInfoSMSs)
                End If

                ' There is no Finally block, so the cursor is reset here on success and again in
                ' the Catch on failure.
                frmMain.Cursor = Cursors.Default

            End If

        Catch ex As Exception

            ' Restores the normal cursor when any copy step raises an error, since the success
            ' path's reset is skipped.
            frmMain.Cursor = Cursors.Default

            '*** Generate Error Msg
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

End Module
