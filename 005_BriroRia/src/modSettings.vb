' Loads the program's persisted settings from single-row tables in a SQL Server Compact database
' into global structures, and writes them back to the row with ID 0. GetDataSources must run
' before anything else, because it builds the connection strings that every other routine opens
' and picks the drawing and reprint folders for the current module. LoadSettings reads the
' Settings row, fills in defaults and unit constants, and then calls the per-table loaders in a
' fixed order. UpdateSettings saves each table in turn and, in retail mode, finishes with a folder
' backup. Each routine catches and reports its own exceptions, so a failing table does not stop
' the ones after it.
Imports System.Data.SqlServerCe
Imports DevExpress.Skins

Module modSettings

    #Region "Data Sources"

    ''' <summary>
    ''' Builds the connection strings and module-specific folders from gsSystemPath, so gsSystemPath
    ''' and udtGlobal.CameoModule must already be set when this runs.
    ''' </summary>
    Friend Sub GetDataSources()
        Dim sCode As String = String.Empty
        Dim iLoc As Integer
        ' GetCodes fills sCode by reference, and sCode becomes the password part of both style
        ' connection strings built next.
        GetCodes(sCode, iLoc)
        gsStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoStyles.sdf;Password=" & sCode & ";"
        gsLibStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoLibStyles.sdf;Password=" & sCode & ";"
        ' The photos database string carries no password, unlike the two style databases above.
        gsPhotosData = "Data Source=" & gsSystemPath & "\Databases\CameoPhotos.sdf"
        ' AutoBackupFiles copies only when this folder already exists, and nothing in this module
        ' creates it.
        udtFilePaths.BackUpPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BrivoMexSoftware\Cameo"

        ' A module value with no Case here leaves gsDrawingsPath, gsReprintsPath and
        ' gsDesignerData holding whatever they held before; module 11 sets drawing and reprint
        ' folders but no designer database.
        Select Case udtGlobal.CameoModule
            Case 11
                gsDrawingsPath = gsSystemPath & "\Drawings\FG8\"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\FG\"
            Case 7
                gsDrawingsPath = gsSystemPath & "\Drawings\BLB8\"
                gsDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoBLBDesigner.sdf"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\BLB\"
            Case 6
                gsDrawingsPath = gsSystemPath & "\Drawings\VELSANIA8\"
                gsDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoVELSANIADesigner.sdf"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\VELSANIA\"
            Case 8
                gsDrawingsPath = gsSystemPath & "\Drawings\FENTEVEX8\"
                gsDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoFENTEVEXDesigner.sdf"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\FENTEVEX\"
            Case 5
                gsDrawingsPath = gsSystemPath & "\Drawings\CYVERA8\"
                gsDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoCYVERADesigner.sdf"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\CYVERA\"
            Case 4
                gsDrawingsPath = gsSystemPath & "\Drawings\VELROVEX8\"
                gsDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoVELROVEXDesigner.sdf"
                gsReprintsPath = gsSystemPath & "\Contents\Reprints\VELROVEX\"
        End Select
    End Sub

#End Region

#Region "Getting Settings"

    ''' <summary>
    ''' Reads the Settings row and derived defaults, then runs the other loaders. gsStylesData must
    ''' be built first by GetDataSources, or the connection has no data source.
    ''' </summary>
    Friend Sub LoadSettings()

        Dim bValue As Boolean = True
        Dim sErrLocation As String

        ' The connection is never opened here; SqlCeDataAdapter.Fill opens a closed connection for
        ' the duration of the fill and closes it again.
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlCeDataAdapter

        Try
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            sSQL = "SELECT * FROM Settings"
            da = New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            ' Only the first row is read. An empty table leaves every global untouched, and the
            ' defaults further down still apply because they sit outside the Try.
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                ' Each column is copied only when it is not DBNull, so a null column keeps the
                ' value the global already had rather than being reset.
                If Not DBNull.Value.Equals(dr("Name")) Then udtGlobal.Name = CStr(dr("Name"))
                If Not DBNull.Value.Equals(dr("Email")) Then udtGlobal.Email = CStr(dr("Email"))
                If Not DBNull.Value.Equals(dr("Telephone")) Then udtGlobal.Telephone = CStr(dr("Telephone"))
                If Not DBNull.Value.Equals(dr("SessionCode")) Then udtGlobal.SessionCode = CStr(dr("SessionCode"))
                If Not DBNull.Value.Equals(dr("LastUpdate")) Then udtGlobal.LastUpdate = CStr(dr("LastUpdate"))
                If Not DBNull.Value.Equals(dr("Units")) Then udtGlobal.iUnits = CInt(dr("Units"))
                If Not DBNull.Value.Equals(dr("SkinName")) Then udtGlobal.SkinName = CStr(dr("SkinName"))
                If Not DBNull.Value.Equals(dr("BodyType")) Then udtGlobal.BodyType = CInt(dr("BodyType"))
                If Not DBNull.Value.Equals(dr("TouchMode")) Then udtGlobal.TouchMode = CBool(dr("TouchMode"))
                If Not DBNull.Value.Equals(dr("OptionalData")) Then udtGlobal.OptionalDataFlag = CBool(dr("OptionalData"))
                If Not DBNull.Value.Equals(dr("AllToBlack")) Then udtPrint.AllToBlack = CBool(dr("AllToBlack"))
                If Not DBNull.Value.Equals(dr("PrintMarks")) Then udtPrint.PrintMarks = CBool(dr("PrintMarks"))
                If Not DBNull.Value.Equals(dr("LineWidth")) Then udtPrint.LineWidth = CInt(dr("LineWidth"))
            End If
        Catch ex As Exception
            ' The current method's name is passed as the error location, so the report names
            ' whichever loader failed.
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
            cnnSettings.Dispose()
        End Try

        ' These CAD folder defaults are set before LoadFilePaths runs, so a stored non-null value,
        ' including an empty string, replaces them. UpdateFilePaths reapplies the same default
        ' before saving.
        If udtFilePaths.LastCADOpenPath = String.Empty Then udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"
        If udtFilePaths.LastCADSavePath = String.Empty Then udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"
        If udtText.FontName = String.Empty Then udtText.FontName = "Verdana"
        ' A height of 0 means nothing was set, so it becomes 0.15.
        If udtText.TextHeight = 0 Then udtText.TextHeight = 0.15
        ' Only iUnits = 1 selects centimetres, with dUnits 2.54 (centimetres per inch). Any other
        ' value, including 0 from a missing row, falls to the inch settings below.
        If udtGlobal.iUnits = 1 Then
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "Centimeters"
            udtGlobal.sUnitsAbr = "cm"
            udtGlobal.sYdUnits = "m"
        Else 'default to inches if user has none
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "Inches"
            udtGlobal.sUnitsAbr = "in"
            udtGlobal.sYdUnits = "yds"
        End If

        ' The primary screen size is captured on every settings load.
        GetScreenResolution()

        '************************
        'VELSANIA8
        Select Case gbReleaseMode
            ' After both assignments in this branch the marking colour ends as Black, the same as
            ' the release branch; only PrintText differs between the two cases.
            Case False
                colMarking = Color.Magenta
                colMarking = Color.Black
                udtText.PrintText = False   'show annotation text
            ' bValue is always True, so this is the release-mode branch.
            Case bValue
                colMarking = Color.Black
                udtText.PrintText = True    'hide annotation text
        End Select
        ' Image folders are rebuilt from gsSystemPath on every load and are not stored in the
        ' database.
        udtImagePath.Settings = gsSystemPath & "\Help\Images\StyleSettings\"
        udtImagePath.Temp = gsSystemPath & "\Contents\Images\"
        udtImagePath.ChartPhotos = gsSystemPath & "\Charts\Photos\"
        udtImagePath.Measurements = gsSystemPath & "\Help\Images\MeasHelp\"

        ' The ten MeasText labels are cleared on each load and not read from any table. Only the
        ' DMeasText values are restored, by LoadMeasureSettings.
        udtOptionalChart.MeasText1 = String.Empty
        udtOptionalChart.MeasText2 = String.Empty
        udtOptionalChart.MeasText3 = String.Empty
        udtOptionalChart.MeasText4 = String.Empty
        udtOptionalChart.MeasText5 = String.Empty
        udtOptionalChart.MeasText6 = String.Empty
        udtOptionalChart.MeasText7 = String.Empty
        udtOptionalChart.MeasText8 = String.Empty
        udtOptionalChart.MeasText9 = String.Empty
        udtOptionalChart.MeasText10 = String.Empty

        ' The order matters. LoadReportSettings reads udtGlobal.iUnits, set above, to choose
        ' margins, and LoadMeasureSettings reads CameoModule to pick the active chart name. Each
        ' loader opens its own connection and reports its own errors.
        LoadConfigSettings()
        LoadFilePaths()
        LoadFormSettings()
        LoadMeasureSettings()
        LoadReportSettings()
        LoadPDSSettings()

        ' Reset Body Type after loading ChartSettings
        Select Case udtGlobal.CameoModule
            ' Modules 4 to 8 override the BodyType just read from Settings; for example module 6
            ' always ends with 2 whatever was stored, while module 11 and any other value keep the
            ' stored BodyType.
            Case 6
                udtGlobal.BodyType = 2
            Case 5
                udtGlobal.BodyType = 1
            Case 4, 7, 8
                udtGlobal.BodyType = 0
        End Select
    End Sub

    ''' <summary>
    ''' Reads the first row of Config into global flags. A null column keeps the flag's current
    ''' value, and an empty table changes nothing.
    ''' </summary>
    Friend Sub LoadConfigSettings()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Config"
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                ' ShowSloper is written back by UpdateConfigSettings but is not among the columns
                ' read here.
                If Not DBNull.Value.Equals(dr("LaunchInstance")) Then udtGlobal.LaunchInstance = CBool(dr("LaunchInstance"))
                If Not DBNull.Value.Equals(dr("ShowAllCharts")) Then udtShow.ShowAllCharts = CBool(dr("ShowAllCharts"))
                If Not DBNull.Value.Equals(dr("OpenExpand")) Then udtGlobal.OpenExpand = CBool(dr("OpenExpand"))
                If Not DBNull.Value.Equals(dr("SaveExpand")) Then udtGlobal.SaveExpand = CBool(dr("SaveExpand"))
                If Not DBNull.Value.Equals(dr("RemindUpdate")) Then udtReminders.CheckUpdate = CBool(dr("RemindUpdate"))
                If Not DBNull.Value.Equals(dr("RemindTakeMeas")) Then udtReminders.TakeMeas = CBool(dr("RemindTakeMeas"))
                If Not DBNull.Value.Equals(dr("RemindPrintNoSeams")) Then udtReminders.PrintNoSeams = CBool(dr("RemindPrintNoSeams"))
                If Not DBNull.Value.Equals(dr("RemindPrintMarks")) Then udtReminders.PrintMarks = CBool(dr("RemindPrintMarks"))
                If Not DBNull.Value.Equals(dr("RemindPrintPDF")) Then udtReminders.PrintPDF = CBool(dr("RemindPrintPDF"))
            End If
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
            cnnSettings.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the last-used report and CAD folders from the first FilePaths row; a null column keeps
    ''' the current value, including the Patterns default set in LoadSettings.
    ''' </summary>
    Friend Sub LoadFilePaths()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Try
            sSQL = "SELECT * FROM FilePaths"
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                ' A stored empty string is not DBNull, so it replaces the current path with an
                ' empty one.
                If Not DBNull.Value.Equals(dr("LastReportSavePath")) Then udtFilePaths.LastReportSavePath = CStr(dr("LastReportSavePath"))
                If Not DBNull.Value.Equals(dr("LastReportOpenPath")) Then udtFilePaths.LastReportOpenPath = CStr(dr("LastReportOpenPath"))
                If Not DBNull.Value.Equals(dr("LastCADSavePath")) Then udtFilePaths.LastCADSavePath = CStr(dr("LastCADSavePath"))
                If Not DBNull.Value.Equals(dr("LastCADOpenPath")) Then udtFilePaths.LastCADOpenPath = CStr(dr("LastCADOpenPath"))
            End If
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads saved window placement and size for the main and help forms, clamps bad values, and
    ''' packs them into Size and Point values.
    ''' </summary>
    Friend Sub LoadFormSettings()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        ' WindowState is reset to Normal before reading, so a missing row or null column gives
        ' Normal rather than a leftover value.
        udtFormSettings.WindowState = FormWindowState.Normal
        Try
            sSQL = "SELECT * FROM FormSettings"
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                ' The stored integer is assigned straight to a FormWindowState field, for example
                ' 2 for Maximized.
                If Not DBNull.Value.Equals(dr("WindowState")) Then udtFormSettings.WindowState = CInt(dr("WindowState"))
                If Not DBNull.Value.Equals(dr("formMainX")) Then udtFormSettings.formMainX = CInt(dr("formMainX"))
                If Not DBNull.Value.Equals(dr("formMainY")) Then udtFormSettings.formMainY = CInt(dr("formMainY"))
                If Not DBNull.Value.Equals(dr("formMainWidth")) Then udtFormSettings.formMainWidth = CInt(dr("formMainWidth"))
                If Not DBNull.Value.Equals(dr("formMainHeight")) Then udtFormSettings.formMainHeight = CInt(dr("formMainHeight"))

                If Not DBNull.Value.Equals(dr("formHelpX")) Then udtFormSettings.formHelpX = CInt(dr("formHelpX"))
                If Not DBNull.Value.Equals(dr("formHelpY")) Then udtFormSettings.formHelpY = CInt(dr("formHelpY"))
                If Not DBNull.Value.Equals(dr("formHelpWidth")) Then udtFormSettings.formHelpWidth = CInt(dr("formHelpWidth"))
                If Not DBNull.Value.Equals(dr("formHelpHeight")) Then udtFormSettings.formHelpHeight = CInt(dr("formHelpHeight"))
            End If
            ' Main-form values are replaced only when negative, so a zero width or height
            ' survives; for example, with no row at all, the main form stays 0,0 with size 0×0.
            If udtFormSettings.formMainX < 0 Then udtFormSettings.formMainX = 200
            If udtFormSettings.formMainY < 0 Then udtFormSettings.formMainY = 100
            If udtFormSettings.formMainWidth < 0 Then udtFormSettings.formMainWidth = 1300
            If udtFormSettings.formMainHeight < 0 Then udtFormSettings.formMainHeight = 900
            If udtFormSettings.formHelpX < 0 Then udtFormSettings.formHelpX = 200
            If udtFormSettings.formHelpY < 0 Then udtFormSettings.formHelpY = 200
            ' The help form has a 200-pixel minimum; a stored width of 150, or 0 from a missing
            ' row, becomes 1000, and a height below 200 becomes 800.
            If udtFormSettings.formHelpWidth < 200 Then udtFormSettings.formHelpWidth = 1000
            If udtFormSettings.formHelpHeight < 200 Then udtFormSettings.formHelpHeight = 800

            ' The Size and Point values are rebuilt from the clamped fields. UpdateFormSettings
            ' later writes formMainPt back into the formMainX and formMainY columns, which closes
            ' the round trip.
            udtFormSettings.formMainSize = New Size(udtFormSettings.formMainWidth, udtFormSettings.formMainHeight)
            udtFormSettings.formMainPt = New Point(udtFormSettings.formMainX, udtFormSettings.formMainY)
            udtFormSettings.formHelpSize = New Size(udtFormSettings.formHelpWidth, udtFormSettings.formHelpHeight)
            udtFormSettings.formHelpPt = New Point(udtFormSettings.formHelpX, udtFormSettings.formHelpY)
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads chart names, chart type, calculation switches and the ten DMeasText labels from the
    ''' first MeasureSettings row, then picks the active chart for the current module.
    ''' </summary>
    Friend Sub LoadMeasureSettings()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Try
            sSQL = "SELECT * FROM MeasureSettings"
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr("WomensChartName")) Then udtMeas.WomensChartName = CStr(dr("WomensChartName"))
                If Not DBNull.Value.Equals(dr("MensChartName")) Then udtMeas.MensChartName = CStr(dr("MensChartName"))
                If Not DBNull.Value.Equals(dr("ChildsChartName")) Then udtMeas.ChildsChartName = CStr(dr("ChildsChartName"))
                If Not DBNull.Value.Equals(dr("ChartType")) Then udtMeas.ChartType = CInt(dr("ChartType"))
                If Not DBNull.Value.Equals(dr("MeasLabelDefaults")) Then udtGlobal.MeasLabelDefaults = CBool(dr("MeasLabelDefaults"))
                ' The Calc switches follow the same rule: null keeps the current value.
                If Not DBNull.Value.Equals(dr("CalcBraBustCir")) Then Calc.BraBustCir = CBool(dr("CalcBraBustCir"))
                If Not DBNull.Value.Equals(dr("CalcBraBustPt")) Then Calc.BraBustPt = CBool(dr("CalcBraBustPt"))
                If Not DBNull.Value.Equals(dr("CalcBustMound")) Then Calc.BustMound = CBool(dr("CalcBustMound"))
                If Not DBNull.Value.Equals(dr("CalcBustCurve")) Then Calc.BustCurve = CBool(dr("CalcBustCurve"))
                If Not DBNull.Value.Equals(dr("CalcBustRadius")) Then Calc.BustRadius = CBool(dr("CalcBustRadius"))

                If Not DBNull.Value.Equals(dr("DMeasText1")) Then udtOptionalChart.DMeasText1 = CStr(dr("DMeasText1"))
                If Not DBNull.Value.Equals(dr("DMeasText2")) Then udtOptionalChart.DMeasText2 = CStr(dr("DMeasText2"))
                If Not DBNull.Value.Equals(dr("DMeasText3")) Then udtOptionalChart.DMeasText3 = CStr(dr("DMeasText3"))
                If Not DBNull.Value.Equals(dr("DMeasText4")) Then udtOptionalChart.DMeasText4 = CStr(dr("DMeasText4"))
                If Not DBNull.Value.Equals(dr("DMeasText5")) Then udtOptionalChart.DMeasText5 = CStr(dr("DMeasText5"))
                If Not DBNull.Value.Equals(dr("DMeasText6")) Then udtOptionalChart.DMeasText6 = CStr(dr("DMeasText6"))
                If Not DBNull.Value.Equals(dr("DMeasText7")) Then udtOptionalChart.DMeasText7 = CStr(dr("DMeasText7"))
                If Not DBNull.Value.Equals(dr("DMeasText8")) Then udtOptionalChart.DMeasText8 = CStr(dr("DMeasText8"))
                If Not DBNull.Value.Equals(dr("DMeasText9")) Then udtOptionalChart.DMeasText9 = CStr(dr("DMeasText9"))
                If Not DBNull.Value.Equals(dr("DMeasText10")) Then udtOptionalChart.DMeasText10 = CStr(dr("DMeasText10"))
            End If
            ' Module 5 uses the men's chart name, module 6 the children's, and every other module
            ' the women's. UpdateMeasureSettings uses the same mapping in reverse, so ChartName is
            ' saved back into the column it came from.
            Select Case udtGlobal.CameoModule
                Case 5
                    udtMeas.ChartName = udtMeas.MensChartName
                Case 6
                    udtMeas.ChartName = udtMeas.ChildsChartName
                Case Else
                    udtMeas.ChartName = udtMeas.WomensChartName
            End Select
            ' ChartType 0, whether from a missing row or a stored zero, is treated as 1.
            If udtMeas.ChartType = 0 Then udtMeas.ChartType = 1
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads guide-text styling from the first ReportSettings row, sets page margins from the unit
    ''' system, and applies the divider styles.
    ''' </summary>
    Friend Sub LoadReportSettings()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Try
            sSQL = "SELECT * FROM ReportSettings"

            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr("IncludeSectionDividers")) Then udtGuideText.IncludeSectionDividers = CBool(dr("IncludeSectionDividers"))
                If Not DBNull.Value.Equals(dr("iSectionDividerStyle")) Then udtGuideText.iSectionDividerStyle = CInt(dr("iSectionDividerStyle"))
                ' Colours are stored as signed ARGB integers and rebuilt with Color.FromArgb; for
                ' example -16777216 (0xFF000000) gives opaque black.
                If Not DBNull.Value.Equals(dr("SectionDividerColor")) Then udtGuideText.cSectionDividerColor = Color.FromArgb(CInt(dr("SectionDividerColor")))
                ' Font sizes are converted to Single, so a stored 10.5 stays 10.5.
                If Not DBNull.Value.Equals(dr("SectionDividerFontSize")) Then udtGuideText.SectionDividerFontSize = CSng(dr("SectionDividerFontSize"))
                If Not DBNull.Value.Equals(dr("SectionTitleColor")) Then udtGuideText.cSectionTitleColor = Color.FromArgb(CInt(dr("SectionTitleColor")))
                If Not DBNull.Value.Equals(dr("StepLabelColor")) Then udtGuideText.cStepLabelColor = Color.FromArgb(CInt(dr("StepLabelColor")))
                If Not DBNull.Value.Equals(dr("BodyColor")) Then udtGuideText.cBodyColor = Color.FromArgb(CInt(dr("BodyColor")))
                If Not DBNull.Value.Equals(dr("TableBodyColor")) Then udtGuideText.cTableBodyColor = Color.FromArgb(CInt(dr("TableBodyColor")))
                If Not DBNull.Value.Equals(dr("BulletColor")) Then udtGuideText.cBulletColor = Color.FromArgb(CInt(dr("BulletColor")))
                If Not DBNull.Value.Equals(dr("SectionTitleFont")) Then udtGuideText.sSectionTitleFont = CStr(dr("SectionTitleFont"))
                If Not DBNull.Value.Equals(dr("StepLabelFont")) Then udtGuideText.sStepLabelFont = CStr(dr("StepLabelFont"))
                If Not DBNull.Value.Equals(dr("BodyFont")) Then udtGuideText.sBodyFont = CStr(dr("BodyFont"))
                If Not DBNull.Value.Equals(dr("TableBodyFont")) Then udtGuideText.sTableBodyFont = CStr(dr("TableBodyFont"))
                If Not DBNull.Value.Equals(dr("BulletFont")) Then udtGuideText.sBulletFont = CStr(dr("BulletFont"))
                If Not DBNull.Value.Equals(dr("SectionTitleFontSize")) Then udtGuideText.SectionTitleFontSize = CSng(dr("SectionTitleFontSize"))
                If Not DBNull.Value.Equals(dr("StepLabelFontSize")) Then udtGuideText.StepLabelFontSize = CSng(dr("StepLabelFontSize"))
                If Not DBNull.Value.Equals(dr("BodyFontSize")) Then udtGuideText.BodyFontSize = CSng(dr("BodyFontSize"))
                If Not DBNull.Value.Equals(dr("TableBodyFontSize")) Then udtGuideText.TableBodyFontSize = CSng(dr("TableBodyFontSize"))
                If Not DBNull.Value.Equals(dr("BulletFontSize")) Then udtGuideText.BulletFontSize = CSng(dr("BulletFontSize"))
                If Not DBNull.Value.Equals(dr("BulletSymbol")) Then udtGuideText.BulletSymbol = CInt(dr("BulletSymbol"))
            End If
            ' Margins depend on udtGlobal.iUnits, so LoadSettings must have read Units first.
            ' Metric gets 13 on every side; any other units value gets 0.5.
            If udtGlobal.iUnits = 1 Then
                udtGuideText.marginLeft = 13!
                udtGuideText.marginRight = 13!
                udtGuideText.marginTop = 13!
                udtGuideText.marginBottom = 13!
            Else
                udtGuideText.marginLeft = 0.5!
                udtGuideText.marginRight = 0.5!
                udtGuideText.marginTop = 0.5!
                udtGuideText.marginBottom = 0.5!
            End If
            ' Image dividers are always switched on here, whatever is stored.
            udtGuideText.IncludeImageDividers = True
            ' SetSectionDividerStyles runs after all divider fields are loaded, so it sees this
            ' load's values.
            Call SetSectionDividerStyles()
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads line widths, styles and colours for each line category into objCameo, then copies the
    ''' colours into the module-level colour globals.
    ''' </summary>
    Friend Sub LoadPDSSettings()
        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM PDSSettings"
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            Dim dr As DataRow
            Dim da As New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)

                ' Unlike the other loaders, these reads have no DBNull checks. A null column makes
                ' CInt throw, control jumps to the Catch, and every field after that one keeps its
                ' earlier value.
                objCameo.CEWidth = CInt(dr("CEWidth"))
                objCameo.CEStyle = CInt(dr("CEStyle"))
                ' The stored signed integer is turned back into a colour by Color.FromArgb, as in
                ' LoadReportSettings.
                objCameo.CEColor = Color.FromArgb(CInt(dr("CEColor")))

                objCameo.SEWidth = CInt(dr("SEWidth"))
                objCameo.SEStyle = CInt(dr("SEStyle"))
                objCameo.SEColor = Color.FromArgb(CInt(dr("SEColor")))

                objCameo.COWidth = CInt(dr("COWidth"))
                objCameo.COStyle = CInt(dr("COStyle"))
                objCameo.COColor = Color.FromArgb(CInt(dr("COColor")))

                objCameo.IEWidth = CInt(dr("IEWidth"))
                objCameo.IEStyle = CInt(dr("IEStyle"))
                objCameo.IEColor = Color.FromArgb(CInt(dr("IEColor")))

                objCameo.DEStyle = CInt(dr("DEStyle"))
                objCameo.DEWidth = CInt(dr("DEWidth"))
                objCameo.DEColor = Color.FromArgb(CInt(dr("DEColor")))

                objCameo.GEStyle = CInt(dr("GEStyle"))
                objCameo.GEWidth = CInt(dr("GEWidth"))
                objCameo.GEColor = Color.FromArgb(CInt(dr("GEColor")))

                objCameo.GRStyle = CInt(dr("GRStyle"))
                objCameo.GRWidth = CInt(dr("GRWidth"))
                objCameo.GRColor = Color.FromArgb(CInt(dr("GRColor")))

                objCameo.STStyle = CInt(dr("STStyle"))
                objCameo.STWidth = CInt(dr("STWidth"))
                objCameo.STColor = Color.FromArgb(CInt(dr("STColor")))

                objCameo.PLStyle = CInt(dr("PLStyle"))
                objCameo.PLWidth = CInt(dr("PLWidth"))
                objCameo.PLColor = Color.FromArgb(CInt(dr("PLColor")))

                objCameo.FEStyle = CInt(dr("FEStyle"))
                objCameo.FEWidth = CInt(dr("FEWidth"))
                objCameo.FEColor = Color.FromArgb(CInt(dr("FEColor")))

                ' The NE, DH and SY categories store only width and colour, with no style column.
                objCameo.NEWidth = CInt(dr("NEWidth"))
                objCameo.NEColor = Color.FromArgb(CInt(dr("NEColor")))

                objCameo.DHWidth = CInt(dr("DHWidth"))
                objCameo.DHColor = Color.FromArgb(CInt(dr("DHColor")))

                objCameo.SYWidth = CInt(dr("SYWidth"))
                objCameo.SYColor = Color.FromArgb(CInt(dr("SYColor")))

                'Load local variables
                Obj.Color = Color.FromArgb(CInt(dr("LineColor")))
                ' These four values go into Obj rather than objCameo.
                Obj.Width = CInt(dr("LineWidth"))
                Obj.Style = CInt(dr("LineStyle"))
                Obj.Type = CInt(dr("LineType"))
            End If
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try

        ' These clamps run after the Try, even when the read failed; a negative width becomes 0,
        ' and a Layer of 0 becomes 14.
        If Obj.Width < 0 Then Obj.Width = 0
        If Obj.Layer = 0 Then Obj.Layer = 14

        ' The colour globals are copied from objCameo on every call, so after a failed read they
        ' hold whatever objCameo already had.
        colSewLines = objCameo.SEColor
        colBoundary = objCameo.CEColor
        colInternalLine = objCameo.IEColor
        colInternalCutOut = objCameo.COColor
        colDartLeg = objCameo.DEColor
        colGrainline = objCameo.GEColor
        ' The bias grainline shares the grainline colour, because no separate column exists for
        ' it.
        colBiasGrainline = objCameo.GEColor
        colGradeLine = objCameo.GRColor
        colStripeLine = objCameo.STColor
        colPlaidLine = objCameo.PLColor
        colMirrorLine = objCameo.FEColor
        colNotches = objCameo.NEColor
        colDrillHole = objCameo.DHColor
        colSymbols = objCameo.SYColor
    End Sub

#End Region

#Region "Updating Settings"

    ''' <summary>
    ''' Saves the open PDS and style name to Settings row ID 0, then calls the other table updates
    ''' in turn and, in retail mode, backs up the data folders.
    ''' </summary>
    Friend Sub UpdateSettings()
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim cmdSettings As New SqlCeCommand

        Try
            '******************************************************************
            'Update Values in Database 
            '******************************************************************
            cmdSettings.Connection = cnnSettings
            ' ExecuteNonQuery needs an open connection, unlike the adapter fills in the loaders,
            ' so the connection is opened explicitly and closed in Finally.
            cnnSettings.Open()
            Dim sSQL As String
            ' OpenPDS is written as its CStr text inside quotes, while OpenStyleName is passed as
            ' a parameter.
            sSQL = "UPDATE Settings SET OpenPDS = '" & CStr(udtGlobal.OpenPDS) &
                    "', OpenStyleName = @OpenStyleName WHERE ID = 0"
            cmdSettings.CommandText = sSQL
            ' If(x, String.Empty) stores Nothing as an empty string.
            cmdSettings.Parameters.AddWithValue("@OpenStyleName", If(udtGlobal.OpenStyleName, String.Empty))
            cmdSettings.ExecuteNonQuery()
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            cnnSettings.Close()
        End Try
        '********************************************************************************************************

        Call UpdateConfigSettings()
        ' Each update opens its own connection and catches its own errors, so a failure in one
        ' table still lets the following ones run.
        Call UpdateFilePaths()
        Call UpdateFormSettings()
        Call UpdateMeasureSettings()

        ' The backup runs only in retail mode and only after every table has been written and its
        ' connection closed, so the copied databases include this save.
        If gbRetailMode Then AutoBackupFiles()
    End Sub

    ''' <summary>
    ''' Writes the Config flags to row ID 0, each Boolean embedded as its CStr text ("True" or
    ''' "False") in quotes.
    ''' </summary>
    Friend Sub UpdateConfigSettings()
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim cmdSettings As New SqlCeCommand

        Try
            '******************************************************************
            'Update Values in Database 
            '******************************************************************
            cmdSettings.Connection = cnnSettings
            cnnSettings.Open()
            Dim sSQL As String
            ' ShowSloper is saved here but is not read back by LoadConfigSettings.
            sSQL = "UPDATE Config SET ShowAllCharts = '" & CStr(udtShow.ShowAllCharts) &
                    "', ShowSloper = '" & CStr(udtGlobal.ShowSloper) &
                    "', RemindUpdate = '" & CStr(udtReminders.CheckUpdate) &
                    "', RemindPrintNoSeams = '" & CStr(udtReminders.PrintNoSeams) &
                    "', RemindPrintMarks = '" & CStr(udtReminders.PrintMarks) &
                    "', RemindPrintPDF = '" & CStr(udtReminders.PrintPDF) &
                    "', RemindTakeMeas = '" & CStr(udtReminders.TakeMeas) &
                    "', SaveExpand = '" & CStr(udtGlobal.SaveExpand) &
                    "', OpenExpand = '" & CStr(udtGlobal.OpenExpand) &
                    "', LaunchInstance = '" & CStr(udtGlobal.LaunchInstance) &
                    "'WHERE ID = 0"
            cmdSettings.CommandText = sSQL
            cmdSettings.ExecuteNonQuery()
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            cnnSettings.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the last-used report and CAD folders to FilePaths row ID 0, all passed as parameters.
    ''' </summary>
    Friend Sub UpdateFilePaths()
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim cmdSettings As New SqlCeCommand

        ' An empty CAD path is replaced with the Patterns folder before saving, so these two
        ' columns are never written empty.
        If udtFilePaths.LastCADOpenPath = "" Then udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"
        If udtFilePaths.LastCADSavePath = "" Then udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"

        Try
            '******************************************************************
            'Update Values in Database 
            '******************************************************************
            cmdSettings.Connection = cnnSettings
            cnnSettings.Open()
            Dim sSQL As String
            sSQL = "UPDATE FilePaths SET LastReportOpenPath = @LastReportOpenPath" &
                    ", LastReportSavePath = @LastReportSavePath" &
                    ", LastCADSavePath = @LastCADSavePath" &
                    ", LastCADOpenPath = @LastCADOpenPath" &
                    " WHERE ID = 0"
            cmdSettings.CommandText = sSQL
            cmdSettings.Parameters.AddWithValue("@LastReportOpenPath", If(udtFilePaths.LastReportOpenPath, String.Empty))
            cmdSettings.Parameters.AddWithValue("@LastReportSavePath", If(udtFilePaths.LastReportSavePath, String.Empty))
            cmdSettings.Parameters.AddWithValue("@LastCADSavePath", If(udtFilePaths.LastCADSavePath, String.Empty))
            cmdSettings.Parameters.AddWithValue("@LastCADOpenPath", If(udtFilePaths.LastCADOpenPath, String.Empty))
            cmdSettings.ExecuteNonQuery()
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            cnnSettings.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Captures the main form's current state, size and location, then writes them with the stored
    ''' help-form values to FormSettings row ID 0.
    ''' </summary>
    Friend Sub UpdateFormSettings()
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim cmdSettings As New SqlCeCommand

        'Update Main Form Location
        udtFormSettings.WindowState = frmMain.WindowState

        ' The main form's size and position are read from frmMain as they are now. Only the
        ' help-form values come from udtFormSettings as loaded or set elsewhere, since this
        ' routine does not refresh them.
        udtFormSettings.formMainWidth = frmMain.Width
        udtFormSettings.formMainHeight = frmMain.Height
        udtFormSettings.formMainPt.X = frmMain.Location.X
        udtFormSettings.formMainPt.Y = frmMain.Location.Y
        ' A minimized window is stored as Normal, so LoadFormSettings never restores a minimized
        ' state.
        If frmMain.WindowState = FormWindowState.Minimized Then udtFormSettings.WindowState = FormWindowState.Normal

        Dim sSQL As String
        Try
            '******************************************************************
            'Update Values in Database 
            '******************************************************************
            'Update Form Locations and States
            cmdSettings.Connection = cnnSettings
            cnnSettings.Open()
            ' All values here are integers, so they are concatenated without quotes and without
            ' any culture-dependent decimal formatting.
            sSQL = "UPDATE FormSettings SET WindowState = " & CStr(udtFormSettings.WindowState) &
                    ", formMainX = " & CStr(udtFormSettings.formMainPt.X) &
                    ", formMainY = " & CStr(udtFormSettings.formMainPt.Y) &
                    ", formMainWidth = " & CStr(udtFormSettings.formMainWidth) &
                    ", formMainHeight = " & CStr(udtFormSettings.formMainHeight) &
                    ", formHelpX = " & CStr(udtFormSettings.formHelpPt.X) &
                    ", formHelpY = " & CStr(udtFormSettings.formHelpPt.Y) &
                    ", formHelpWidth = " & CStr(udtFormSettings.formHelpWidth) &
                    ", formHelpHeight = " & CStr(udtFormSettings.formHelpHeight) &
                    "WHERE ID = 0"
            cmdSettings.CommandText = sSQL
            cmdSettings.ExecuteNonQuery()
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            cnnSettings.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the active ChartName into the module's chart-name field, then writes chart settings,
    ''' Calc switches and the DMeasText labels to MeasureSettings row ID 0.
    ''' </summary>
    Friend Sub UpdateMeasureSettings()
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim cmdSettings As New SqlCeCommand
        ' This mirrors LoadMeasureSettings. For example, under module 5 only MensChartName takes
        ' ChartName, and the women's and children's names are written back unchanged.
        Select Case udtGlobal.CameoModule
            Case 5
                udtMeas.MensChartName = udtMeas.ChartName
            Case 6
                udtMeas.ChildsChartName = udtMeas.ChartName
            Case Else
                udtMeas.WomensChartName = udtMeas.ChartName
        End Select
        Try
            '******************************************************************
            'Update Values in Database 
            '******************************************************************
            cmdSettings.Connection = cnnSettings
            cnnSettings.Open()
            Dim sSQL As String
            ' Text values go in as parameters; ChartType is concatenated as a number, and the Calc
            ' and label-default Booleans are quoted CStr text.
            sSQL = "UPDATE MeasureSettings SET WomensChartName = @WomensChartName" &
                    ", MensChartName = @MensChartName" &
                    ", ChildsChartName = @ChildsChartName" &
                    ", ChartType = " & CStr(udtMeas.ChartType) &
                    ", CalcBraBustCir = '" & CStr(Calc.BraBustCir) &
                    "', CalcBraBustPt = '" & CStr(Calc.BraBustPt) &
                    "', CalcBustMound = '" & CStr(Calc.BustMound) &
                    "', CalcBustCurve = '" & CStr(Calc.BustCurve) &
                    "', CalcBustRadius = '" & CStr(Calc.BustRadius) &
                    "', DMeasText1 = @DMeasText1" &
                    ", DMeasText2 = @DMeasText2" &
                    ", DMeasText3 = @DMeasText3" &
                    ", DMeasText4 = @DMeasText4" &
                    ", DMeasText5 = @DMeasText5" &
                    ", DMeasText6 = @DMeasText6" &
                    ", DMeasText7 = @DMeasText7" &
                    ", DMeasText8 = @DMeasText8" &
                    ", DMeasText9 = @DMeasText9" &
                    ", DMeasText10 = @DMeasText10" &
                    ", MeasLabelDefaults = '" & CStr(udtGlobal.MeasLabelDefaults) &
                    "'WHERE ID = 0"
            cmdSettings.CommandText = sSQL
            cmdSettings.Parameters.AddWithValue("@WomensChartName", If(udtMeas.WomensChartName, String.Empty))
            cmdSettings.Parameters.AddWithValue("@MensChartName", If(udtMeas.MensChartName, String.Empty))
            cmdSettings.Parameters.AddWithValue("@ChildsChartName", If(udtMeas.ChildsChartName, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText1", If(udtOptionalChart.DMeasText1, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText2", If(udtOptionalChart.DMeasText2, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText3", If(udtOptionalChart.DMeasText3, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText4", If(udtOptionalChart.DMeasText4, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText5", If(udtOptionalChart.DMeasText5, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText6", If(udtOptionalChart.DMeasText6, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText7", If(udtOptionalChart.DMeasText7, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText8", If(udtOptionalChart.DMeasText8, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText9", If(udtOptionalChart.DMeasText9, String.Empty))
            cmdSettings.Parameters.AddWithValue("@DMeasText10", If(udtOptionalChart.DMeasText10, String.Empty))
            cmdSettings.ExecuteNonQuery()
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            cnnSettings.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Takes the full bounds of the primary screen only; other monitors and the taskbar area are
    ''' not considered.
    ''' </summary>
    Friend Sub GetScreenResolution()
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height
    End Sub

#Region "Skin Changes"

    ''' <summary>
    ''' Maps a skin label shown to the user to the DevExpress skin name; for example "Gray" gives
    ''' "Foggy". Any label not listed, including Nothing, falls through to the default internal
    ''' skin.
    ''' </summary>
    Friend Function GetSkinNameFromDisplay(ByVal sSkinName As String) As String
        Select Case sSkinName
            Case "BrivoMex Classic"
                Return "MySkin_Silver"
            Case "Black"
                Return "Black"
            Case "Blue"
                Return "Blue"
            Case "Christmas"
                Return "Xmas 2008 Blue"
            Case "Gray"
                Return "Foggy"
            Case "Halloween"
                Return "Pumpkin"
            Case "Mac Skin"
                Return "McSkin"
            Case "Springtime"
                Return "Springtime"
            Case "Summertime"
                Return "Summer 2008"
            Case "Valentine"
                Return "Valentine"
            Case "Win 7 Classic"
                Return "Seven Classic"
            Case "Metropolis"
                Return "Metropolis"
            Case "Stitches"
                Return "Whiteprint"
            Case "Silver"
                Return "Office 2010 Silver"
            Case "Pink"
                Return "Office 2007 Pink"
        End Select
        Return "MySkin_Silver"
    End Function

    ''' <summary>
    ''' This is the inverse of GetSkinNameFromDisplay, so a listed pair round-trips, for example
    ''' "Foggy" to "Gray" and back. An unknown internal name returns the default label.
    ''' </summary>
    Friend Function SetSkinNameForDisplay(ByVal sSkinName As String) As String
        Select Case sSkinName
            Case "MySkin_Silver"
                Return "BrivoMex Classic"
            Case "Black"
                Return "Black"
            Case "Blue"
                Return "Blue"
            Case "Xmas 2008 Blue"
                Return "Christmas"
            Case "Pumpkin"
                Return "Halloween"
            Case "McSkin"
                Return "Mac Skin"
            Case "Springtime"
                Return "Springtime"
            Case "Summer 2008"
                Return "Summertime"
            Case "Valentine"
                Return "Valentine"
            Case "Seven Classic"
                Return "Win 7 Classic"
            Case "Foggy"
                Return "Gray"
            Case "Metropolis"
                Return "Metropolis"
            Case "Whiteprint"
                Return "Stitches"
            Case "Office 2010 Silver"
                Return "Silver"
            Case "Office 2007 Pink"
                Return "Pink"
        End Select
        Return "BrivoMex Classic"
    End Function

#End Region

#Region "Loading Company Info"

    ''' <summary>
    ''' Reads company details from the CompanyInfo row with ID 0 into udtCompany. A null column
    ''' keeps the current value, and a missing row changes nothing.
    ''' </summary>
    Friend Sub LoadCompanyInfo()

        Dim sErrLocation As String
        Dim cnnSettings As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlCeDataAdapter

        Try
            '******************************************************************
            'Get Values from Database and fill in record 
            '******************************************************************
            sSQL = "SELECT * FROM CompanyInfo WHERE ID = 0"
            da = New SqlCeDataAdapter(sSQL, cnnSettings)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr("Company")) Then udtCompany.Name = CStr(dr("Company"))
                If Not DBNull.Value.Equals(dr("Address1")) Then udtCompany.Address1 = CStr(dr("Address1"))
                If Not DBNull.Value.Equals(dr("Address2")) Then udtCompany.Address2 = CStr(dr("Address2"))
                If Not DBNull.Value.Equals(dr("City")) Then udtCompany.City = CStr(dr("City"))
                If Not DBNull.Value.Equals(dr("State")) Then udtCompany.State = CStr(dr("State"))
                If Not DBNull.Value.Equals(dr("ZipCode")) Then udtCompany.ZipCode = CStr(dr("ZipCode"))
                If Not DBNull.Value.Equals(dr("Country")) Then udtCompany.Country = CStr(dr("Country"))
                If Not DBNull.Value.Equals(dr("Website")) Then udtCompany.Website = CStr(dr("Website"))
                If Not DBNull.Value.Equals(dr("Phone")) Then udtCompany.Phone = CStr(dr("Phone"))
                If Not DBNull.Value.Equals(dr("Fax")) Then udtCompany.Fax = CStr(dr("Fax"))
                If Not DBNull.Value.Equals(dr("Contact")) Then udtCompany.Contact = CStr(dr("Contact"))
                If Not DBNull.Value.Equals(dr("Email")) Then udtCompany.Email = CStr(dr("Email"))
                If Not DBNull.Value.Equals(dr("Logo")) Then udtCompany.Logo = CStr(dr("Logo"))
            End If
        Catch ex As Exception
            sErrLocation = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrLocation, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

#End Region

#Region "Back Up"

    ''' <summary>
    ''' Copies the Databases, Patterns and Styles folders into same-named subfolders of the backup
    ''' folder, but only when that folder already exists.
    ''' </summary>
    Friend Sub AutoBackupFiles()
        Try
            Dim sSourcePath As String
            Dim sTargetPath As String = udtFilePaths.BackUpPath
            If System.IO.Directory.Exists(sTargetPath) Then
                ' The wait cursor is reset at the end of the If and again in the Catch, so an
                ' exception during copying does not leave it showing.
                frmMain.Cursor = Cursors.WaitCursor

                sSourcePath = gsSystemPath & "\Databases\"
                ' DirectoryInfo.Name gives the last folder name even with the trailing backslash,
                ' for example Databases. CreateDirectory returns the existing folder if it is
                ' already there, and the target subfolder is created even when the source folder
                ' is missing.
                Dim di As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(sTargetPath & "\" & New System.IO.DirectoryInfo(sSourcePath).Name)
                If System.IO.Directory.Exists(sSourcePath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sSourcePath), di)

                sSourcePath = gsSystemPath & "\Patterns\"
                di = System.IO.Directory.CreateDirectory(sTargetPath & "\" & New System.IO.DirectoryInfo(sSourcePath).Name)
                If System.IO.Directory.Exists(sSourcePath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sSourcePath), di)

                sSourcePath = gsSystemPath & "\Styles\"
                di = System.IO.Directory.CreateDirectory(sTargetPath & "\" & New System.IO.DirectoryInfo(sSourcePath).Name)
                If System.IO.Directory.Exists(sSourcePath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sSourcePath), di)

                frmMain.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Dim sErrLocation As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Errors go through GeneralErrorNoDialog instead of GeneralError, unlike the rest of
            ' this module, since this runs at the end of a save.
            GeneralErrorNoDialog(sErrLocation, ex)
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Module
