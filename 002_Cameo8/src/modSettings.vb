' Loads and saves the program's persisted settings in the styles SQL Server Compact database and
' copies them into shared structures such as udtGlobal, udtPrint, udtShow, udtFormSettings and
' udtGuideText. GetDataSources must run first, because each database routine here builds its
' connection from gsStylesData. LoadSettings reads the Settings table and then calls the other
' loaders in a fixed order. UpdateSettings writes the same groups back and, in retail mode, copies
' the data folders to the backup path. Loaders read only the first row of a table, and updaters
' target the row with ID 0. The remaining routines maintain garment types, seasons, company info,
' skin names, report data and the recent file list.
#Region "Imports"
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Imports System.IO
Imports System.Drawing.Drawing2D

Imports System.Data.SqlServerCe
Imports FocusedTextBox
Imports System.Data.Common
Imports DXSkinChooserPackage
Imports System.Environment
Imports DevExpress.Utils
Imports DevExpress.Data.ODataLinq.Helpers
#End Region

''' <summary>
''' Most routines here catch their own exceptions and pass them to GeneralError with the routine's
''' name. A failed read therefore leaves the target fields at their earlier values instead of
''' stopping the caller.
''' </summary>
Module modSettings

    ''' <summary>
    ''' Sets the default plus database passwords based on the
    ''' current version
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub GetDataSources()
        ' Builds a SQL Server Compact connection string for each database file, from gsSystemPath,
        ' the Databases folder and the gsChartsExt extension. Run this before LoadSettings or any
        ' other routine here that opens gsStylesData.
        Dim sData As String = ""
        Dim iVersion As Integer

        ' sData is passed to GetCodes. Whatever it holds afterwards is placed after Password= in
        ' the styles and grading strings only. iVersion is not used again in this routine.
        Call GetCodes(sData, iVersion)

        gsStylesData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoStyles" & gsChartsExt & ";Password=" & sData & ";"
        gsGradingData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoGrading" & gsChartsExt & ";Password=" & sData & ";"
        ' The specs, materials and spec template strings have no Password part. The photos string
        ' uses a fixed .sdf extension rather than gsChartsExt.
        gsSpecsData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoSpecs" & gsChartsExt
        gsMaterialsData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoMaterials" & gsChartsExt
        gsSpecTemplatesData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoSpecTemplates" & gsChartsExt
        gsPhotosData = "Data Source=" & gsSystemPath & _
            "\Databases\CameoPhotos.sdf"

        With udtFilePaths
            ' The backup target is a folder under the user's Personal (Documents) folder.
            ' AutoBackupFiles copies only when this folder already exists and never creates it
            ' itself.
            .BackUpPath = System.Environment. _
               GetFolderPath(Environment.SpecialFolder.Personal) & "\BrivoMexSoftware\Cameo"
        End With

    End Sub

    ''' <summary>
    ''' Get the global structures from the database
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadSettings()
        ' Reads the first Settings row into udtGlobal and udtPrint, derives the unit values, and
        ' then runs the other loaders. A DBNull column leaves its field unchanged, and an empty
        ' table leaves every field unchanged.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        ' The help module name is assigned before the query, so it is in place even when the
        ' Settings read fails.
        dTable = New DataTable

        'Set Help Module
        udtGlobal.HelpModule = "SysMgr"

        Try
            'Get System Settings
            sSQL = "SELECT * FROM Settings"

            ' Fill opens the closed connection and closes it again itself, so no explicit Open is
            ' needed before it.
            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            ' Only row zero is read; any further rows in Settings are ignored.
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                'SYSTEM SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("Name")) Then _
                    udtGlobal.Name = dRow.Item("Name")
                If Not DBNull.Value.Equals(dRow.Item("Email")) Then _
                    udtGlobal.Email = dRow.Item("Email")
                If Not DBNull.Value.Equals(dRow.Item("Telephone")) Then _
                    udtGlobal.Telephone = dRow.Item("Telephone")
                If Not DBNull.Value.Equals(dRow.Item("SessionCode")) Then _
                    udtGlobal.SessionCode = dRow.Item("SessionCode")
                If Not DBNull.Value.Equals(dRow.Item("Units")) Then _
                    udtGlobal.iUnits = dRow.Item("Units")
                If Not DBNull.Value.Equals(dRow.Item("SkinName")) Then _
                    udtGlobal.SkinName = dRow.Item("SkinName")
                If Not DBNull.Value.Equals(dRow.Item("BodyType")) Then _
                    udtGlobal.BodyType = dRow.Item("BodyType")
                If Not DBNull.Value.Equals(dRow.Item("TouchMode")) Then _
                    udtGlobal.TouchMode = dRow.Item("TouchMode")
                If Not DBNull.Value.Equals(dRow.Item("OptionalData")) Then _
                    udtGlobal.OptionalDataFlag = dRow.Item("OptionalData")

                'PRINTING AND SIZING SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("AllToBlack")) Then _
                    udtPrint.AllToBlack = dRow.Item("AllToBlack")
                If Not DBNull.Value.Equals(dRow.Item("PrintMarks")) Then _
                    udtPrint.PrintMarks = dRow.Item("PrintMarks")
                If Not DBNull.Value.Equals(dRow.Item("LineWidth")) Then _
                    udtPrint.LineWidth = dRow.Item("LineWidth")

                'UPGRADE SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("Upgraded")) Then _
                    udtGlobal.Upgraded = dRow.Item("Upgraded")
            End If
        Catch ex As Exception
            ' A failure is reported under this routine's name. Execution then continues with the
            ' color arrays, the unit values and all the sub-loaders below.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

        'Measure Screen
        ReDim udtColor.Color(10)
        ReDim udtColor.ColorCode(10)
        ReDim udtColor.ColorName(10)

        ' Only an iUnits of 1 selects centimeters; every other value means inches. A stored 1
        ' gives dUnits 2.54, RoundUnits 1 and the abbreviation cm. A stored 0 gives dUnits 1,
        ' RoundUnits 3 and in.
        If udtGlobal.iUnits = 1 Then 'Centimeters
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "Centimeters"
            udtGlobal.sUnitsAbr = "cm"
        Else
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "Inches"
            udtGlobal.sUnitsAbr = "in"
        End If

        'Get Other Settings
        Call LoadConfigSettings()
        ' LoadReportSettings, called below, chooses its margins from udtGlobal.iUnits. It must
        ' therefore stay after the Settings read and the unit block above.
        Call LoadFilePaths()
        Call LoadFormSettings()
        Call LoadMeasureSettings()
        Call LoadReportSettings()
        Call GetScreenResolution()
        Call LoadCompanyInfo()
        Call LoadReportDataSettings()
    End Sub

    ''' <summary>
    ''' Loads the global config settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadConfigSettings()
        ' Copies the first Config row into the launch flag, the chart and sheet display flags, and
        ' the reminder flags. Each DBNull column keeps its field's current value.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        Try
            'Get System Settings
            sSQL = "SELECT * FROM Config"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                'REMINDERS
                If Not DBNull.Value.Equals(dRow.Item("LaunchInstance")) Then _
                    udtGlobal.LaunchInstance = dRow.Item("LaunchInstance")

                'STYLES
                If Not DBNull.Value.Equals(dRow.Item("ShowAllCharts")) Then _
                    udtShow.ShowAllCharts = dRow.Item("ShowAllCharts")
                If Not DBNull.Value.Equals(dRow.Item("StylesExpand")) Then _
                    udtShow.StylesExpand = dRow.Item("StylesExpand")
                If Not DBNull.Value.Equals(dRow.Item("ShowNoPatternSheets")) Then _
                    udtShow.ShowNoPatternSheets = dRow.Item("ShowNoPatternSheets")
                If Not DBNull.Value.Equals(dRow.Item("ShowPatternSheets")) Then _
                    udtShow.ShowPatternSheets = dRow.Item("ShowPatternSheets")
                If Not DBNull.Value.Equals(dRow.Item("ShowNoSpecSheets")) Then _
                    udtShow.ShowNoSpecSheets = dRow.Item("ShowNoSpecSheets")
                If Not DBNull.Value.Equals(dRow.Item("ShowSpecSheets")) Then _
                    udtShow.ShowSpecSheets = dRow.Item("ShowSpecSheets")

                'REMINDERS
                If Not DBNull.Value.Equals(dRow.Item("RemindUpdate")) Then _
                    udtReminders.CheckUpdate = dRow.Item("RemindUpdate")
                If Not DBNull.Value.Equals(dRow.Item("RemindTakeMeas")) Then _
                    udtReminders.TakeMeas = dRow.Item("RemindTakeMeas")
                If Not DBNull.Value.Equals(dRow.Item("RemindPrintNoSeams")) Then _
                    udtReminders.PrintNoSeams = dRow.Item("RemindPrintNoSeams")
                If Not DBNull.Value.Equals(dRow.Item("RemindPrintMarks")) Then _
                    udtReminders.PrintMarks = dRow.Item("RemindPrintMarks")
                If Not DBNull.Value.Equals(dRow.Item("RemindPrintPDF")) Then _
                    udtReminders.PrintPDF = dRow.Item("RemindPrintPDF")
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
            cn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the file paths
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadFilePaths()
        ' Reads the remembered report and CAD folders from the first FilePaths row. It then sets
        ' the three image folders from gsSystemPath whether or not a row was found.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        Try
            'Get System Settings
            sSQL = "SELECT * FROM FilePaths"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                'REPORTS
                If Not DBNull.Value.Equals(dRow.Item("LastReportSavePath")) Then _
                    udtFilePaths.LastReportSavePath = dRow.Item("LastReportSavePath")
                If Not DBNull.Value.Equals(dRow.Item("LastReportOpenPath")) Then _
                    udtFilePaths.LastReportOpenPath = dRow.Item("LastReportOpenPath")
                If Not DBNull.Value.Equals(dRow.Item("LastCADSavePath")) Then _
                    udtFilePaths.LastCADSavePath = dRow.Item("LastCADSavePath")
                If Not DBNull.Value.Equals(dRow.Item("LastCADOpenPath")) Then _
                    udtFilePaths.LastCADOpenPath = dRow.Item("LastCADOpenPath")
            End If

            'SET IMAGE PATHS
            udtImagePath.Measurements = gsSystemPath & "\Help\Images\Measurements\"
            udtImagePath.Settings = gsSystemPath & "\Help\Images\StyleSettings\"
            udtImagePath.ChartPhotos = gsSystemPath & "\Charts\Photos\"
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the global form settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadFormSettings()
        ' Restores the main and help window state, position and size from the first FormSettings
        ' row, then forces each value into a usable range.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        ' Normal is set before the read, so an empty table or a DBNull WindowState still leaves
        ' the window state at Normal.
        udtFormSettings.WindowState = FormWindowState.Normal

        Try
            'Get System Settings
            sSQL = "SELECT * FROM FormSettings"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                ' Positions and sizes are assigned field by field into the existing Point and Size
                ' members. A column that is DBNull keeps whatever that member held before.
                dRow = dTable.Rows(0)

                'MAIN FORM SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("WindowState")) Then _
                    udtFormSettings.WindowState = dRow.Item("WindowState")
                If Not DBNull.Value.Equals(dRow.Item("formMainX")) Then _
                    udtFormSettings.formMainPt.X = dRow.Item("formMainX")
                If Not DBNull.Value.Equals(dRow.Item("formMainY")) Then _
                    udtFormSettings.formMainPt.Y = dRow.Item("formMainY")
                If Not DBNull.Value.Equals(dRow.Item("formMainWidth")) Then _
                    udtFormSettings.formMainSize.Width = dRow.Item("formMainWidth")
                If Not DBNull.Value.Equals(dRow.Item("formMainHeight")) Then _
                    udtFormSettings.formMainSize.Height = dRow.Item("formMainHeight")

                'HELP FORM SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("formHelpX")) Then _
                    udtFormSettings.formHelpPt.X = dRow.Item("formHelpX")
                If Not DBNull.Value.Equals(dRow.Item("formHelpY")) Then _
                    udtFormSettings.formHelpPt.Y = dRow.Item("formHelpY")
                If Not DBNull.Value.Equals(dRow.Item("formHelpWidth")) Then _
                    udtFormSettings.formHelpSize.Width = dRow.Item("formHelpWidth")
                If Not DBNull.Value.Equals(dRow.Item("formHelpHeight")) Then _
                    udtFormSettings.formHelpSize.Height = dRow.Item("formHelpHeight")
            End If

            'MAIN FORM
            If udtFormSettings.formMainPt.X < 0 Then udtFormSettings.formMainPt.X = 500
            ' The clamps run even when no row was read. For the main form, a negative X or Y falls
            ' back to 500 or 200; for example, a saved X of -8 becomes 500.
            If udtFormSettings.formMainPt.Y < 0 Then udtFormSettings.formMainPt.Y = 200
            ' A main form width or height below 200 is replaced by 1300 or 900. A saved width of
            ' 150 becomes 1300, while a width of exactly 200 is kept.
            If udtFormSettings.formMainSize.Width < 200 Then udtFormSettings.formMainSize.Width = 1300
            If udtFormSettings.formMainSize.Height < 200 Then udtFormSettings.formMainSize.Height = 900

            'HELP FORM
            If udtFormSettings.formHelpPt.X < 0 Then udtFormSettings.formHelpPt.X = 500
            If udtFormSettings.formHelpPt.Y < 0 Then udtFormSettings.formHelpPt.Y = 200
            ' The help form has a higher floor. A width or height below 500 becomes 1000 or 800,
            ' so a saved 480 pixel width is reset to 1000.
            If udtFormSettings.formHelpSize.Width < 500 Then udtFormSettings.formHelpSize.Width = 1000
            If udtFormSettings.formHelpSize.Height < 500 Then udtFormSettings.formHelpSize.Height = 800

            udtFormSettings.formMainSize = New System.Drawing.Size _
                (udtFormSettings.formMainSize.Width, udtFormSettings.formMainSize.Height)
            udtFormSettings.formMainPt = New System.Drawing.Point _
                (udtFormSettings.formMainPt.X, udtFormSettings.formMainPt.Y)

            udtFormSettings.formHelpSize = New System.Drawing.Size _
                (udtFormSettings.formHelpSize.Width, udtFormSettings.formHelpSize.Height)
            udtFormSettings.formHelpPt = New System.Drawing.Point _
                (udtFormSettings.formHelpPt.X, udtFormSettings.formHelpPt.Y)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the measure tool settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadMeasureSettings()
        ' Reads the label defaults, the five bust calculation values and the ten distance chart
        ' captions from the first MeasureSettings row. Each DBNull column leaves its field as it
        ' was.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        Try
            'Get System Settings
            sSQL = "SELECT * FROM MeasureSettings"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                'DIMENSIONS AND CALCULATIONS SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("MeasLabelDefaults")) Then _
                    udtGlobal.MeasLabelDefaults = dRow.Item("MeasLabelDefaults")
                ' Measurements lists the charts of this type before its Load sets Chart Type to Client (1):
                ' the client charts, whatever type was saved last (0 listed none).
                udtMeas.ChartType = 1
                If Not DBNull.Value.Equals(dRow.Item("CalcBraBustCir")) Then _
                    Calc.BraBustCir = dRow.Item("CalcBraBustCir")
                If Not DBNull.Value.Equals(dRow.Item("CalcBraBustPt")) Then _
                    Calc.BraBustPt = dRow.Item("CalcBraBustPt")
                If Not DBNull.Value.Equals(dRow.Item("CalcBustMound")) Then _
                    Calc.BustMound = dRow.Item("CalcBustMound")
                If Not DBNull.Value.Equals(dRow.Item("CalcBustCurve")) Then _
                    Calc.BustCurve = dRow.Item("CalcBustCurve")
                If Not DBNull.Value.Equals(dRow.Item("CalcBustRadius")) Then _
                    Calc.BustRadius = dRow.Item("CalcBustRadius")

                'DistanceChart defaults
                If Not DBNull.Value.Equals(dRow.Item("DMeasText1")) Then _
                    udtOptionalChart.DMeasText1 = dRow.Item("DMeasText1")
                ' The captions DMeasText1 to DMeasText10 map one to one onto same-named fields of
                ' udtOptionalChart. UpdateMeasureSettings writes them back in the same order.
                If Not DBNull.Value.Equals(dRow.Item("DMeasText2")) Then _
                    udtOptionalChart.DMeasText2 = dRow.Item("DMeasText2")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText3")) Then _
                    udtOptionalChart.DMeasText3 = dRow.Item("DMeasText3")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText4")) Then _
                    udtOptionalChart.DMeasText4 = dRow.Item("DMeasText4")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText5")) Then _
                    udtOptionalChart.DMeasText5 = dRow.Item("DMeasText5")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText6")) Then _
                   udtOptionalChart.DMeasText6 = dRow.Item("DMeasText6")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText7")) Then _
                    udtOptionalChart.DMeasText7 = dRow.Item("DMeasText7")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText8")) Then _
                    udtOptionalChart.DMeasText8 = dRow.Item("DMeasText8")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText9")) Then _
                    udtOptionalChart.DMeasText9 = dRow.Item("DMeasText9")
                If Not DBNull.Value.Equals(dRow.Item("DMeasText10")) Then _
                    udtOptionalChart.DMeasText10 = dRow.Item("DMeasText10")
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the report print settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadReportSettings()
        ' Fills udtGuideText with the divider, font, font size and color choices from the first
        ' ReportSettings row. It then sets the margins from the unit system and applies the
        ' section divider styles.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        Try
            'Get System Settings
            sSQL = "SELECT * FROM ReportSettings"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                'GUIDES SETTINGS
                If Not DBNull.Value.Equals(dRow.Item("IncludeSectionDividers")) Then _
                    udtGuideText.IncludeSectionDividers = dRow.Item("IncludeSectionDividers")

                If Not DBNull.Value.Equals(dRow.Item("iSectionDividerStyle")) Then _
                    udtGuideText.iSectionDividerStyle = dRow.Item("iSectionDividerStyle")

                ' Colors are stored as the integer from Color.ToArgb in UpdateReportSettings and
                ' rebuilt here with Color.FromArgb, so alpha, red, green and blue all survive the
                ' round trip. For example, -16777216 comes back as opaque black.
                If Not DBNull.Value.Equals(dRow.Item("SectionDividerColor")) Then _
                    udtGuideText.cSectionDividerColor = Color.FromArgb(dRow.Item("SectionDividerColor"))
                If Not DBNull.Value.Equals(dRow.Item("SectionDividerFontSize")) Then _
                    udtGuideText.SectionDividerFontSize = dRow.Item("SectionDividerFontSize")

                If Not DBNull.Value.Equals(dRow.Item("SectionTitleColor")) Then _
                    udtGuideText.cSectionTitleColor = Color.FromArgb(dRow.Item("SectionTitleColor"))
                If Not DBNull.Value.Equals(dRow.Item("StepLabelColor")) Then _
                    udtGuideText.cStepLabelColor = Color.FromArgb(dRow.Item("StepLabelColor"))
                If Not DBNull.Value.Equals(dRow.Item("BodyColor")) Then _
                    udtGuideText.cBodyColor = Color.FromArgb(dRow.Item("BodyColor"))
                If Not DBNull.Value.Equals(dRow.Item("TableBodyColor")) Then _
                    udtGuideText.cTableBodyColor = Color.FromArgb(dRow.Item("TableBodyColor"))
                If Not DBNull.Value.Equals(dRow.Item("BulletColor")) Then _
                    udtGuideText.cBulletColor = Color.FromArgb(dRow.Item("BulletColor"))

                If Not DBNull.Value.Equals(dRow.Item("SectionTitleFont")) Then _
                    udtGuideText.sSectionTitleFont = dRow.Item("SectionTitleFont")
                If Not DBNull.Value.Equals(dRow.Item("StepLabelFont")) Then _
                    udtGuideText.sStepLabelFont = dRow.Item("StepLabelFont")
                If Not DBNull.Value.Equals(dRow.Item("BodyFont")) Then _
                     udtGuideText.sBodyFont = dRow.Item("BodyFont")
                If Not DBNull.Value.Equals(dRow.Item("TableBodyFont")) Then _
                     udtGuideText.sTableBodyFont = dRow.Item("TableBodyFont")
                If Not DBNull.Value.Equals(dRow.Item("BulletFont")) Then _
                     udtGuideText.sBulletFont = dRow.Item("BulletFont")

                If Not DBNull.Value.Equals(dRow.Item("SectionTitleFontSize")) Then _
                    udtGuideText.SectionTitleFontSize = dRow.Item("SectionTitleFontSize")
                If Not DBNull.Value.Equals(dRow.Item("StepLabelFontSize")) Then _
                    udtGuideText.StepLabelFontSize = dRow.Item("StepLabelFontSize")
                If Not DBNull.Value.Equals(dRow.Item("BodyFontSize")) Then _
                     udtGuideText.BodyFontSize = dRow.Item("BodyFontSize")
                If Not DBNull.Value.Equals(dRow.Item("TableBodyFontSize")) Then _
                    udtGuideText.TableBodyFontSize = dRow.Item("TableBodyFontSize")
                If Not DBNull.Value.Equals(dRow.Item("BulletFontSize")) Then _
                     udtGuideText.BulletFontSize = dRow.Item("BulletFontSize")

                If Not DBNull.Value.Equals(dRow.Item("BulletSymbol")) Then _
                    udtGuideText.BulletSymbol = dRow.Item("BulletSymbol")
            End If

            'SET MARGINS
            If udtGlobal.iUnits = 1 Then
                ' Margins are not stored. They are set to 13 on each side when iUnits is 1 and to
                ' 0.5 otherwise, so they follow a change of units only when this routine runs
                ' again.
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

            'LOAD THE IMAGES
            udtGuideText.IncludeImageDividers = True

            ' Runs after every udtGuideText field above has been set, so it works from the loaded
            ' values. An exception inside it is reported like a read failure.
            Call SetSectionDividerStyles()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the settings table with the current settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateSettings()
        ' Writes the six settings groups back in the grouping LoadSettings reads them. Company
        ' info, report data and the recent file list have their own writers and are not saved
        ' here. The backup runs last, after these writes.
        Call UpdateGlobalSettings()
        Call UpdateConfigSettings()
        Call UpdateFilePaths()
        Call UpdateFormSettings()
        Call UpdateMeasureSettings()
        Call UpdateReportSettings()
        ' AutoBackupFiles also checks gbRetailMode itself, so this test only decides whether the
        ' call is made.
        If gbRetailMode = True Then AutoBackupFiles()
    End Sub

    ''' <summary>
    ''' Updates the global settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateGlobalSettings()
        ' Saves udtGlobal and udtPrint into the Settings row with ID 0. An UPDATE that matches no
        ' row changes nothing and raises no error, so the row has to exist already.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            ' Free text goes in as parameters. Numbers are concatenated bare, and the flag values
            ' are concatenated inside single quotes, so a Boolean is stored as the text True or
            ' False.
            sSQL = "UPDATE Settings SET " & _
                "Name = @Name, " & _
                "Email = @Email, " & _
                "Telephone = @Telephone, " & _
                "SessionCode = @SessionCode, " & _
                "LastUpdate = '" & udtGlobal.LastUpdate & "', " & _
                "Units = " & udtGlobal.iUnits & ", " & _
                "SkinName = @SkinName, " & _
                "BodyType = " & udtGlobal.BodyType & ", " & _
                "AllToBlack = '" & udtPrint.AllToBlack & "', " & _
                "LineWidth = " & udtPrint.LineWidth & ", " & _
                "PrintMarks = '" & udtPrint.PrintMarks & "', " & _
                "TouchMode = '" & udtGlobal.TouchMode & "', " & _
                "OptionalData = '" & udtGlobal.OptionalDataFlag & "'" & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            ' If(x, "") replaces a Nothing string with an empty one, so each text column receives
            ' an empty string rather than a missing parameter value.
            cmd.Parameters.AddWithValue("@Name", If(udtGlobal.Name, ""))
            cmd.Parameters.AddWithValue("@Email", If(udtGlobal.Email, ""))
            cmd.Parameters.AddWithValue("@Telephone", If(udtGlobal.Telephone, ""))
            cmd.Parameters.AddWithValue("@SessionCode", If(udtGlobal.SessionCode, ""))
            cmd.Parameters.AddWithValue("@SkinName", If(udtGlobal.SkinName, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            ' Close runs in Finally even after a failed Open or ExecuteNonQuery. Closing a
            ' connection that never opened does not raise an error.
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the app config settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateConfigSettings()
        ' Writes the chart and sheet display flags, the reminder flags, ShowSloper and
        ' LaunchInstance to the Config row with ID 0. Every value is concatenated inside single
        ' quotes, with no parameters.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE Config SET " & _
                "ShowAllCharts = '" & udtShow.ShowAllCharts & "', " & _
                "ShowSloper = '" & udtGlobal.ShowSloper & "', " & _
                "RemindUpdate = '" & udtReminders.CheckUpdate & "', " & _
                "RemindPrintNoSeams = '" & udtReminders.PrintNoSeams & "', " & _
                "RemindPrintMarks = '" & udtReminders.PrintMarks & "', " & _
                "RemindPrintPDF = '" & udtReminders.PrintPDF & "', " & _
                "RemindTakeMeas = '" & udtReminders.TakeMeas & "', " & _
                "StylesExpand = '" & udtShow.StylesExpand & "', " & _
                "ShowNoPatternSheets = '" & udtShow.ShowNoPatternSheets & "', " & _
                "ShowPatternSheets = '" & udtShow.ShowPatternSheets & "', " & _
                "ShowNoSpecSheets = '" & udtShow.ShowNoSpecSheets & "', " & _
                "ShowSpecSheets = '" & udtShow.ShowSpecSheets & "', " & _
                "LaunchInstance = '" & udtGlobal.LaunchInstance & "'" & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the file path settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateFilePaths()
        ' Saves the four remembered folders to FilePaths row 0, after giving empty CAD paths a
        ' default.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        'Make sure open path is to the charts directory
        If udtFilePaths.LastCADOpenPath = "" Then _
            udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"

        ' An empty or Nothing CAD path becomes gsSystemPath\Patterns; VB string comparison treats
        ' Nothing as equal to "". The field itself is changed, so the default also stays in
        ' memory. Report paths get no default.
        If udtFilePaths.LastCADSavePath = "" Then _
            udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE FilePaths SET " & _
                "LastReportOpenPath = @LastReportOpenPath, " & _
                "LastReportSavePath = @LastReportSavePath, " & _
                "LastCADSavePath = @LastCADSavePath, " & _
                "LastCADOpenPath = @LastCADOpenPath " & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@LastReportOpenPath", If(udtFilePaths.LastReportOpenPath, ""))
            cmd.Parameters.AddWithValue("@LastReportSavePath", If(udtFilePaths.LastReportSavePath, ""))
            cmd.Parameters.AddWithValue("@LastCADSavePath", If(udtFilePaths.LastCADSavePath, ""))
            cmd.Parameters.AddWithValue("@LastCADOpenPath", If(udtFilePaths.LastCADOpenPath, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the form settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateFormSettings()
        ' Copies the live main form's window state and bounds into udtFormSettings. It then writes
        ' them, together with the help form values held in udtFormSettings, to FormSettings row 0.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        'UPDATE OPEN FORMS SETTINGS
        udtFormSettings.WindowState = frmMain.WindowState
        udtFormSettings.formMainSize.Width = frmMain.Width
        udtFormSettings.formMainSize.Height = frmMain.Height
        udtFormSettings.formMainPt.X = frmMain.Location.X
        udtFormSettings.formMainPt.Y = frmMain.Location.Y
        ' A minimized window is saved as Normal, so the next start does not open minimized. Its
        ' location is still read from the minimized form; if that is negative, LoadFormSettings
        ' replaces it with 500 and 200 on the next load.
        If frmMain.WindowState = FormWindowState.Minimized Then udtFormSettings.WindowState = FormWindowState.Normal

        Try
            cmd.Connection = cn

            cn.Open()
            ' WindowState is written as its numeric enum value, which LoadFormSettings assigns
            ' straight back to the enum field.
            sSQL = "UPDATE FormSettings SET " & _
                "WindowState = " & udtFormSettings.WindowState & ", " & _
                "formMainX = " & udtFormSettings.formMainPt.X & ", " & _
                "formMainY = " & udtFormSettings.formMainPt.Y & ", " & _
                "formMainWidth = " & udtFormSettings.formMainSize.Width & ", " & _
                "formMainHeight = " & udtFormSettings.formMainSize.Height & ", " & _
                "formHelpX = " & udtFormSettings.formHelpPt.X & ", " & _
                "formHelpY = " & udtFormSettings.formHelpPt.Y & ", " & _
                "formHelpWidth = " & udtFormSettings.formHelpSize.Width & ", " & _
                "formHelpHeight = " & udtFormSettings.formHelpSize.Height & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the measure tool settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateMeasureSettings()
        ' Writes the label defaults, the current ChartType, the bust calculation values and the
        ' ten distance captions to MeasureSettings row 0. The stored ChartType is not what the
        ' next load uses, because LoadMeasureSettings sets it to 1.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE MeasureSettings SET " & _
                "MeasLabelDefaults = '" & udtGlobal.MeasLabelDefaults & "', " & _
                "ChartType = " & udtMeas.ChartType & ", " & _
                "CalcBraBustCir = '" & Calc.BraBustCir & "', " & _
                "CalcBraBustPt = '" & Calc.BraBustPt & "', " & _
                "CalcBustMound = '" & Calc.BustMound & "', " & _
                "CalcBustCurve = '" & Calc.BustCurve & "', " & _
                "CalcBustRadius = '" & Calc.BustRadius & "', " & _
                "DMeasText1 = @DMeasText1, " & _
                "DMeasText2 = @DMeasText2, " & _
                "DMeasText3 = @DMeasText3, " & _
                "DMeasText4 = @DMeasText4, " & _
                "DMeasText5 = @DMeasText5, " & _
                "DMeasText6 = @DMeasText6, " & _
                "DMeasText7 = @DMeasText7, " & _
                "DMeasText8 = @DMeasText8, " & _
                "DMeasText9 = @DMeasText9, " & _
                "DMeasText10 = @DMeasText10 " & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            ' Each caption has its own parameter. @DMeasText1 to @DMeasText10 must stay paired
            ' with DMeasText1 to DMeasText10 in the SQL above.
            cmd.Parameters.AddWithValue("@DMeasText1", If(udtOptionalChart.DMeasText1, ""))
            cmd.Parameters.AddWithValue("@DMeasText2", If(udtOptionalChart.DMeasText2, ""))
            cmd.Parameters.AddWithValue("@DMeasText3", If(udtOptionalChart.DMeasText3, ""))
            cmd.Parameters.AddWithValue("@DMeasText4", If(udtOptionalChart.DMeasText4, ""))
            cmd.Parameters.AddWithValue("@DMeasText5", If(udtOptionalChart.DMeasText5, ""))
            cmd.Parameters.AddWithValue("@DMeasText6", If(udtOptionalChart.DMeasText6, ""))
            cmd.Parameters.AddWithValue("@DMeasText7", If(udtOptionalChart.DMeasText7, ""))
            cmd.Parameters.AddWithValue("@DMeasText8", If(udtOptionalChart.DMeasText8, ""))
            cmd.Parameters.AddWithValue("@DMeasText9", If(udtOptionalChart.DMeasText9, ""))
            cmd.Parameters.AddWithValue("@DMeasText10", If(udtOptionalChart.DMeasText10, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Updates the report settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateReportSettings()
        ' Writes the guide text choices to ReportSettings row 0. Font names are passed as
        ' parameters, and colors and sizes are concatenated as numbers. The section divider styles
        ' are rebuilt afterwards, even when the write failed.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE ReportSettings SET " & _
                "IncludeSectionDividers = '" & udtGuideText.IncludeSectionDividers & "', " & _
                "iSectionDividerStyle = " & udtGuideText.iSectionDividerStyle & ", " & _
                "SectionDividerColor = " & udtGuideText.cSectionDividerColor.ToArgb & ", " & _
                "SectionTitleFont = @SectionTitleFont, " & _
                "TableBodyFont = @TableBodyFont, " & _
                "StepLabelFont = @StepLabelFont, " & _
                "BodyFont = @BodyFont, " & _
                "BulletFont = @BulletFont, " & _
                "SectionTitleFontSize = " & udtGuideText.SectionTitleFontSize & ", " & _
                "TableBodyFontSize = " & udtGuideText.TableBodyFontSize & ", " & _
                "StepLabelFontSize = " & udtGuideText.StepLabelFontSize & ", " & _
                "BodyFontSize = " & udtGuideText.BodyFontSize & ", " & _
                "BulletFontSize = " & udtGuideText.BulletFontSize & ", " & _
                "SectionDividerFontSize = " & udtGuideText.SectionDividerFontSize & ", " & _
                "SectionTitleColor = " & udtGuideText.cSectionTitleColor.ToArgb & ", " & _
                "TableBodyColor = " & udtGuideText.cTableBodyColor.ToArgb & ", " & _
                "StepLabelColor = " & udtGuideText.cStepLabelColor.ToArgb & ", " & _
                "BodyColor = " & udtGuideText.cBodyColor.ToArgb & ", " & _
                "BulletColor = " & udtGuideText.cBulletColor.ToArgb & ", " & _
                "BulletSymbol = " & udtGuideText.BulletSymbol & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@SectionTitleFont", If(udtGuideText.sSectionTitleFont, ""))
            cmd.Parameters.AddWithValue("@TableBodyFont", If(udtGuideText.sTableBodyFont, ""))
            cmd.Parameters.AddWithValue("@StepLabelFont", If(udtGuideText.sStepLabelFont, ""))
            cmd.Parameters.AddWithValue("@BodyFont", If(udtGuideText.sBodyFont, ""))
            cmd.Parameters.AddWithValue("@BulletFont", If(udtGuideText.sBulletFont, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        'UPDATE SECTION STYLES
        SetSectionDividerStyles()

    End Sub

    ''' <summary>
    ''' Returns True when CompanyInfo has a row with ID 0. The result is preset to False, so a query
    ''' failure reported through GeneralError also yields False.
    ''' </summary>
    Friend Function CheckForCompanyRecord() As Boolean
        Dim dTable As DataTable
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable
        CheckForCompanyRecord = False
        Try
            sSQL = "SELECT * FROM CompanyInfo WHERE ID = 0"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count = 0 Then Return False

            Return True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Loads the company data for the dialog
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadCompanyInfo()
        ' Copies the CompanyInfo row with ID 0 into udtCompany; the Company column fills
        ' udtCompany.Name. DBNull columns, or a missing row, leave the fields as they were.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        Try
            'Get System Settings
            sSQL = "SELECT * FROM CompanyInfo WHERE ID = 0"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                If Not DBNull.Value.Equals(dRow.Item("Company")) Then _
                    udtCompany.Name = dRow.Item("Company")
                If Not DBNull.Value.Equals(dRow.Item("Address1")) Then _
                    udtCompany.Address1 = dRow.Item("Address1")
                If Not DBNull.Value.Equals(dRow.Item("Address2")) Then _
                    udtCompany.Address2 = dRow.Item("Address2")
                If Not DBNull.Value.Equals(dRow.Item("City")) Then _
                    udtCompany.City = dRow.Item("City")
                If Not DBNull.Value.Equals(dRow.Item("State")) Then _
                    udtCompany.State = dRow.Item("State")
                If Not DBNull.Value.Equals(dRow.Item("ZipCode")) Then _
                    udtCompany.ZipCode = dRow.Item("ZipCode")
                If Not DBNull.Value.Equals(dRow.Item("Country")) Then _
                    udtCompany.Country = dRow.Item("Country")
                If Not DBNull.Value.Equals(dRow.Item("Website")) Then _
                    udtCompany.Website = dRow.Item("Website")
                If Not DBNull.Value.Equals(dRow.Item("Phone")) Then _
                    udtCompany.Phone = dRow.Item("Phone")
                If Not DBNull.Value.Equals(dRow.Item("Fax")) Then _
                    udtCompany.Fax = dRow.Item("Fax")
                If Not DBNull.Value.Equals(dRow.Item("Contact")) Then _
                    udtCompany.Contact = dRow.Item("Contact")
                If Not DBNull.Value.Equals(dRow.Item("Email")) Then _
                    udtCompany.Email = dRow.Item("Email")
                If Not DBNull.Value.Equals(dRow.Item("Logo")) Then _
                    udtCompany.Logo = dRow.Item("Logo")
                If Not DBNull.Value.Equals(dRow.Item("Watermark")) Then _
                    udtCompany.Watermark = dRow.Item("Watermark")

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts an ID 0 company row with only its key set, then fills that row through
    ''' UpdateCompanyInfo. The update still runs when the insert raises an error, after GeneralError
    ''' has reported it.
    ''' </summary>
    Friend Sub SaveCompanyInfo()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        'Add the blank record
        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "INSERT INTO CompanyInfo(ID) VALUES (0)"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        Call UpdateCompanyInfo()

    End Sub

    ''' <summary>
    ''' Writes every udtCompany field to the ID 0 row through parameters. It changes nothing when
    ''' that row is missing, so SaveCompanyInfo inserts the row before calling it.
    ''' </summary>
    Friend Sub UpdateCompanyInfo()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE CompanyInfo SET " & _
                "Company = @Company, " & _
                "Address1 = @Address1, " & _
                "Address2 = @Address2, " & _
                "City = @City, " & _
                "State = @State, " & _
                "ZipCode = @ZipCode, " & _
                "Country = @Country, " & _
                "Website = @Website, " & _
                "Phone = @Phone, " & _
                "Fax = @Fax, " & _
                "Contact = @Contact, " & _
                "Email = @Email, " & _
                "Logo = @Logo, " & _
                "Watermark = @Watermark " & _
                "WHERE ID = 0"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@Company", If(udtCompany.Name, ""))
            cmd.Parameters.AddWithValue("@Address1", If(udtCompany.Address1, ""))
            cmd.Parameters.AddWithValue("@Address2", If(udtCompany.Address2, ""))
            cmd.Parameters.AddWithValue("@City", If(udtCompany.City, ""))
            cmd.Parameters.AddWithValue("@State", If(udtCompany.State, ""))
            cmd.Parameters.AddWithValue("@ZipCode", If(udtCompany.ZipCode, ""))
            cmd.Parameters.AddWithValue("@Country", If(udtCompany.Country, ""))
            cmd.Parameters.AddWithValue("@Website", If(udtCompany.Website, ""))
            cmd.Parameters.AddWithValue("@Phone", If(udtCompany.Phone, ""))
            cmd.Parameters.AddWithValue("@Fax", If(udtCompany.Fax, ""))
            cmd.Parameters.AddWithValue("@Contact", If(udtCompany.Contact, ""))
            cmd.Parameters.AddWithValue("@Email", If(udtCompany.Email, ""))
            cmd.Parameters.AddWithValue("@Logo", If(udtCompany.Logo, ""))
            cmd.Parameters.AddWithValue("@Watermark", If(udtCompany.Watermark, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Tells whether gsSettingText already exists as a garment type for the current body type; the
    ''' same name under another body type does not count. A failed query returns the Boolean
    ''' default, False.
    ''' </summary>
    Friend Function CheckForGarmentTypeRecord() As Boolean
        Dim dTable As DataTable
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable
        Try
            sSQL = "SELECT * FROM GarmentType WHERE GarmentType = @GarmentType" & _
                " AND BodyType = " & udtGlobal.BodyType

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            ' The garment name is passed as a parameter, while BodyType is concatenated into the
            ' SQL as a number.
            dAdapter.SelectCommand.Parameters.AddWithValue("@GarmentType", If(gsSettingText, ""))
            dAdapter.Fill(dTable)
            If dTable.Rows.Count = 0 Then Return False

            Return True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Refills frmSettings.lstGarmentType with the garment types of the current body type. It reads
    ''' the whole table and skips rows of other body types inside the loop.
    ''' </summary>
    Friend Sub LoadGarmentTypeListBox()
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim j As Integer

        dTable = New DataTable

        Try
            'Get the Garment Types
            sSQL = "SELECT * FROM GarmentType"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            frmSettings.lstGarmentType.Items.Clear()
            For Each dRow In dTable.Rows
                ' j advances in step with the For Each, so Rows(j) is the row the loop already
                ' holds.
                dRow = dTable.Rows(j)
                'color the item different if it is custom
                If dRow.Item("Custom") Then
                    If CInt(dRow.Item("BodyType")) = udtGlobal.BodyType Then _
                        frmSettings.lstGarmentType.Items.Add(CStr(dRow.Item("GarmentType")), 0)
                Else
                    If CInt(dRow.Item("BodyType")) = udtGlobal.BodyType Then _
                        frmSettings.lstGarmentType.Items.Add(CStr(dRow.Item("GarmentType")), 1)
                End If
                j += 1
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts gsSettingText as a custom garment type for the current body type, then reloads the
    ''' list box. It makes no duplicate test of its own; CheckForGarmentTypeRecord is the matching
    ''' check.
    ''' </summary>
    Friend Sub AddGarmentTypeRecord()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            ' Custom is stored as the text True, which LoadGarmentTypeListBox reads back as a
            ' Boolean to pick image index 0.
            sSQL = "INSERT INTO GarmentType(GarmentType, BodyType, Custom) VALUES (" & _
                "@GarmentType, " & _
                "" & udtGlobal.BodyType & ", " & _
                "'True')"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@GarmentType", If(gsSettingText, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        ' The list is reloaded even after a failed insert, so it shows the table as it now stands.
        Call LoadGarmentTypeListBox()

    End Sub

    ''' <summary>
    ''' Tells whether gsSettingText is already a season. Unlike garment types, seasons are not
    ''' grouped by body type. A failed query returns False.
    ''' </summary>
    Friend Function CheckForSeasonRecord() As Boolean
        Dim dTable As DataTable
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable
        Try
            sSQL = "SELECT * FROM Seasons WHERE Season = @Season"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.SelectCommand.Parameters.AddWithValue("@Season", If(gsSettingText, ""))
            dAdapter.Fill(dTable)
            If dTable.Rows.Count = 0 Then Return False

            Return True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Inserts gsSettingText as a season and reloads frmSettings.lstSeasons, whether or not the
    ''' insert succeeded.
    ''' </summary>
    Friend Sub AddSeasonRecord()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "INSERT INTO Seasons(Season) VALUES (@Season)"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@Season", If(gsSettingText, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        Call LoadSeasonListBox()

    End Sub

    ''' <summary>
    ''' Refills lstSeasons with every season row in the order the table returns them. The second Add
    ''' argument is the row position j, so the first season gets 0, the second 1, and so on.
    ''' </summary>
    Friend Sub LoadSeasonListBox()
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        Dim j As Integer

        dTable = New DataTable

        Try
            'Get the Seasons
            sSQL = "SELECT * FROM Seasons"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)

            frmSettings.lstSeasons.Items.Clear()
            For Each dRow In dTable.Rows
                dRow = dTable.Rows(j)
                frmSettings.lstSeasons.Items.Add(CStr(dRow.Item("Season")), j)
                j += 1
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every season row whose name equals gsSettingText, then reloads the list. A name that
    ''' matches no row deletes nothing and raises no error.
    ''' </summary>
    Friend Sub DeleteSeasonRecord()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "DELETE FROM Seasons WHERE Season = @Season"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@Season", If(gsSettingText, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        Call LoadSeasonListBox()

    End Sub


    ''' <summary>
    ''' Removes gsSettingText only for the current body type, whether custom or built in; the same
    ''' name under another body type remains. The list is reloaded afterwards.
    ''' </summary>
    Friend Sub DeleteGarmentTypeRecord()
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "DELETE FROM GarmentType WHERE GarmentType = @GarmentType" & _
                " AND BodyType = " & udtGlobal.BodyType
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@GarmentType", If(gsSettingText, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

        Call LoadGarmentTypeListBox()

    End Sub

    ''' <summary>
    ''' Maps a name shown to the user onto the internal skin name, for example Win 7 Classic to
    ''' Seven Classic, or Gray to Foggy. A name with no case, including the newer skins, is returned
    ''' unchanged by Case Else.
    ''' </summary>
    Friend Function GetSkinNameFromDisplay(ByVal sSkinName As String) As String

        Select Case sSkinName
            'VS2013 BUILT IN STYLES
            Case "Metropolis"
                GetSkinNameFromDisplay = "Metropolis"
            Case "Metropolis Dark"
                GetSkinNameFromDisplay = "Metropolis Dark"
            Case "Win 7 Classic"
                GetSkinNameFromDisplay = "Seven Classic"
            Case "Mac Skin"
                GetSkinNameFromDisplay = "McSkin"
            Case "Stitches"
                GetSkinNameFromDisplay = "Whiteprint"
            Case "Stardust"
                GetSkinNameFromDisplay = "Stardust"
            Case "Black"
                GetSkinNameFromDisplay = "Black"
            Case "Blue"
                GetSkinNameFromDisplay = "Blue"
            Case "Dark Gray"
                GetSkinNameFromDisplay = "Office 2013 Dark Gray"
            Case "Light Gray"
                GetSkinNameFromDisplay = "Office 2013 Light Gray"
            Case "Gray"
                GetSkinNameFromDisplay = "Foggy"
            Case "Silver"
                GetSkinNameFromDisplay = "Office 2010 Silver"
            Case "Pink"
                GetSkinNameFromDisplay = "Office 2007 Pink"

                'SEASONAL
            Case "Christmas"
                GetSkinNameFromDisplay = "Xmas 2008 Blue"
            Case "Halloween"
                GetSkinNameFromDisplay = "Pumpkin"
            Case "Springtime"
                GetSkinNameFromDisplay = "Springtime"
            Case "Summertime"
                GetSkinNameFromDisplay = "Summer 2008"
            Case "Valentine"
                GetSkinNameFromDisplay = "Valentine"

            Case Else
                Return sSkinName
        End Select
    End Function

    ''' <summary>
    ''' Reverses GetSkinNameFromDisplay for the listed skins, for example McSkin back to Mac Skin
    ''' and Foggy back to Gray. It passes the newer skins through by name and turns any other name
    ''' into Metropolis.
    ''' </summary>
    Friend Function SetSkinNameForDisplay(ByVal sSkinName As String) As String

        Select Case sSkinName
            'VS2013 BUILT IN STYLES
            Case "Metropolis"
                SetSkinNameForDisplay = "Metropolis"
            Case "Metropolis Dark"
                SetSkinNameForDisplay = "Metropolis Dark"
            Case "Seven Classic"
                SetSkinNameForDisplay = "Win 7 Classic"
            Case "McSkin"
                SetSkinNameForDisplay = "Mac Skin"
            Case "Whiteprint"
                SetSkinNameForDisplay = "Stitches"
            Case "Stardust"
                SetSkinNameForDisplay = "Stardust"
            Case "Black"
                SetSkinNameForDisplay = "Black"
            Case "Blue"
                SetSkinNameForDisplay = "Blue"
            Case "Office 2013 Dark Gray"
                SetSkinNameForDisplay = "Dark Gray"
            Case "Office 2013 Light Gray"
                SetSkinNameForDisplay = "Light Gray"
            Case "Foggy"
                SetSkinNameForDisplay = "Gray"
            Case "Office 2010 Silver"
                SetSkinNameForDisplay = "Silver"
            Case "Office 2007 Pink"
                SetSkinNameForDisplay = "Pink"

                'SEASONAL
            Case "Xmas 2008 Blue"
                SetSkinNameForDisplay = "Christmas"
            Case "Pumpkin"
                SetSkinNameForDisplay = "Halloween"
            Case "Springtime"
                SetSkinNameForDisplay = "Springtime"
            Case "Summer 2008"
                SetSkinNameForDisplay = "Summertime"
            Case "Valentine"
                SetSkinNameForDisplay = "Valentine"

                'NEW
            Case "Dark Side"
                ' Any skin without a case in this Select, such as a newly added one, is shown as
                ' Metropolis by Case Else. Each name that should display as itself therefore needs
                ' its own case here.
                SetSkinNameForDisplay = sSkinName
            Case "Sharp Plus"
                SetSkinNameForDisplay = sSkinName
            Case "Sharp"
                SetSkinNameForDisplay = sSkinName
            Case "Visual Studio 2013 Dark"
                SetSkinNameForDisplay = sSkinName
            Case "Darkroom"
                SetSkinNameForDisplay = sSkinName
            Case "Blueprint"
                SetSkinNameForDisplay = sSkinName
            Case "High Contrast"
                SetSkinNameForDisplay = sSkinName

            Case Else
                Return "Metropolis"

        End Select

    End Function

    ''' <summary>
    ''' Sets the system wide development resolution
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub GetScreenResolution()
        'Set the global measurements for dimensions
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        ' Bounds covers the whole primary screen in pixels, taskbar included; other monitors are
        ' not considered.
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

    ''' <summary>
    ''' Writes the most recent PDS file names to the database for retrieval
    ''' </summary>
    ''' <param name="sFileName"></param>
    ''' <remarks></remarks>
    Friend Sub WritePDSRecentFiles(ByVal sFileName As String)
        ' Adds sFileName to the twenty-slot array gsPERecentFiles unless it is already there, then
        ' writes all twenty slots to the PDSRecentFiles row with ID 0. Both loops read index 19,
        ' so the array needs an upper bound of at least 19.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String
        Dim i As Integer = 0
        Dim bSort As Boolean

        'Check to see if the file is already in the array
        Do
            ' A match sets bSort and leaves the array order as it is, so reopening a listed file
            ' neither moves it nor writes it twice.
            If sFileName = gsPERecentFiles(i) Then
                bSort = True
                Exit Do
            End If
            i = i + 1
        Loop While i <= 19

        'File isn't in the array, so add it
        If bSort = False Then
            ' The loop fills the first empty slot. With slots 0 to 4 in use, j reaches 4, finds
            ' slot 5 empty and writes there. With all twenty in use, j climbs to 18, where j + 1 =
            ' 19, so index 19 is overwritten and slots 0 to 18 stay put.
            Dim j As Integer = 0

            'File isn't in the array, so add it
            Do
                'New file, so start at the beginning
                If gsPERecentFiles(j) = "" Or gsPERecentFiles(j) Is Nothing Then
                    gsPERecentFiles(j) = sFileName
                    Exit Do

                    'The next element is empty, so add itemToAdd
                ElseIf gsPERecentFiles(j + 1) = "" Or gsPERecentFiles(j + 1) Is Nothing Then
                    gsPERecentFiles(j + 1) = sFileName
                    Exit Do
                    'The list is full, so replace the last element
                ElseIf j + 1 = 19 Then
                    gsPERecentFiles(j + 1) = sFileName
                    Exit Do
                End If
                j = j + 1
            Loop While j <= 18
        End If

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE PDSRecentFiles SET " & _
                "Recent1 = @Recent1, " & _
                "Recent2 = @Recent2, " & _
                "Recent3 = @Recent3, " & _
                "Recent4 = @Recent4, " & _
                "Recent5 = @Recent5, " & _
                "Recent6 = @Recent6, " & _
                "Recent7 = @Recent7, " & _
                "Recent8 = @Recent8, " & _
                "Recent9 = @Recent9, " & _
                "Recent10 = @Recent10, " & _
                "Recent11 = @Recent11, " & _
                "Recent12 = @Recent12, " & _
                "Recent13 = @Recent13, " & _
                "Recent14 = @Recent14, " & _
                "Recent15 = @Recent15, " & _
                "Recent16 = @Recent16, " & _
                "Recent17 = @Recent17, " & _
                "Recent18 = @Recent18, " & _
                "Recent19 = @Recent19, " & _
                "Recent20 = @Recent20 " & _
                "WHERE ID = 0"
            cmd.CommandText = sSQL
            ' Parameter names come from k + 1, so index 0 goes to Recent1 and index 19 to
            ' Recent20. A Nothing slot is stored as an empty string.
            For k As Integer = 0 To 19
                cmd.Parameters.AddWithValue("@Recent" & (k + 1), If(gsPERecentFiles(k), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the global structures from the database
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadReportDataSettings()
        ' Reads the first ReportData row into udtReportData; the Company column goes to
        ' CompanyInfo. Like LoadSettings, it first sets HelpModule to SysMgr, and it is the last
        ' loader LoadSettings calls.
        Dim dTable As DataTable
        Dim dRow As DataRow
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim sSQL As String

        dTable = New DataTable

        'Set Help Module
        udtGlobal.HelpModule = "SysMgr"

        Try
            'Get System Settings
            sSQL = "SELECT * FROM ReportData"

            Dim dAdapter As New SqlCeDataAdapter(sSQL, cn)
            dAdapter.Fill(dTable)
            If dTable.Rows.Count <> 0 Then
                dRow = dTable.Rows(0)

                If Not DBNull.Value.Equals(dRow.Item("StyleNum")) Then _
                    udtReportData.StyleNum = dRow.Item("StyleNum")
                If Not DBNull.Value.Equals(dRow.Item("StyleName")) Then _
                    udtReportData.StyleName = dRow.Item("StyleName")
                If Not DBNull.Value.Equals(dRow.Item("DateCreated")) Then _
                    udtReportData.DateCreated = dRow.Item("DateCreated")
                If Not DBNull.Value.Equals(dRow.Item("BodyType")) Then _
                    udtReportData.BodyType = dRow.Item("BodyType")
                If Not DBNull.Value.Equals(dRow.Item("GarmentType")) Then _
                    udtReportData.GarmentType = dRow.Item("GarmentType")
                If Not DBNull.Value.Equals(dRow.Item("Season")) Then _
                    udtReportData.Season = dRow.Item("Season")

                If Not DBNull.Value.Equals(dRow.Item("StyleDescription")) Then _
                    udtReportData.StyleDescription = dRow.Item("StyleDescription")
                If Not DBNull.Value.Equals(dRow.Item("PatternsList")) Then _
                    udtReportData.PatternsList = dRow.Item("PatternsList")
                If Not DBNull.Value.Equals(dRow.Item("BaseSize")) Then _
                    udtReportData.BaseSize = dRow.Item("BaseSize")
                If Not DBNull.Value.Equals(dRow.Item("SizeRange")) Then _
                    udtReportData.SizeRange = dRow.Item("SizeRange")
                If Not DBNull.Value.Equals(dRow.Item("StyleVersion")) Then _
                    udtReportData.StyleVersion = dRow.Item("StyleVersion")

                If Not DBNull.Value.Equals(dRow.Item("Company")) Then _
                    udtReportData.CompanyInfo = dRow.Item("Company")

            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dTable.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the report data settings
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub UpdateReportDataSettings()
        ' Writes each udtReportData field to ReportData row 0 as a parameter. It is not part of
        ' UpdateSettings, so these values are saved only when this routine is called itself.
        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String

        Try
            cmd.Connection = cn

            cn.Open()
            sSQL = "UPDATE ReportData SET " & _
                "StyleNum = @StyleNum, " & _
                "StyleName = @StyleName, " & _
                "DateCreated = @DateCreated, " & _
                "BodyType = @BodyType, " & _
                "GarmentType = @GarmentType, " & _
                "Season = @Season, " & _
                "StyleDescription = @StyleDescription, " & _
                "PatternsList = @PatternsList, " & _
                "BaseSize = @BaseSize, " & _
                "SizeRange = @SizeRange, " & _
                "StyleVersion = @StyleVersion, " & _
                "Company = @Company " & _
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            ' CStr turns each field into text before If substitutes an empty string for Nothing,
            ' so non-text fields are stored in their string form.
            cmd.Parameters.AddWithValue("@StyleNum", If(CStr(udtReportData.StyleNum), ""))
            cmd.Parameters.AddWithValue("@StyleName", If(CStr(udtReportData.StyleName), ""))
            cmd.Parameters.AddWithValue("@DateCreated", If(CStr(udtReportData.DateCreated), ""))
            cmd.Parameters.AddWithValue("@BodyType", If(CStr(udtReportData.BodyType), ""))
            cmd.Parameters.AddWithValue("@GarmentType", If(CStr(udtReportData.GarmentType), ""))
            cmd.Parameters.AddWithValue("@Season", If(CStr(udtReportData.Season), ""))
            cmd.Parameters.AddWithValue("@StyleDescription", If(CStr(udtReportData.StyleDescription), ""))
            cmd.Parameters.AddWithValue("@PatternsList", If(CStr(udtReportData.PatternsList), ""))
            cmd.Parameters.AddWithValue("@BaseSize", If(CStr(udtReportData.BaseSize), ""))
            cmd.Parameters.AddWithValue("@SizeRange", If(CStr(udtReportData.SizeRange), ""))
            cmd.Parameters.AddWithValue("@StyleVersion", If(CStr(udtReportData.StyleVersion), ""))
            cmd.Parameters.AddWithValue("@Company", If(CStr(udtReportData.CompanyInfo), ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the Databases, Patterns and Styles folders under gsSystemPath into same-named
    ''' subfolders of udtFilePaths.BackUpPath. It acts only in retail mode and only when that backup
    ''' folder already exists.
    ''' </summary>
    Friend Sub AutoBackupFiles()
        Dim sSourcePath As String, sDestinationPath As String
        Dim diDirectory As IO.DirectoryInfo
        Dim diDirectoryCopy As IO.DirectoryInfo

        If gbRetailMode = False Then Exit Sub

        Try
            'Back up only when the default backup path exists
            sDestinationPath = udtFilePaths.BackUpPath

            ' A missing backup folder skips the whole copy without any message, and the wait
            ' cursor is never shown.
            If Directory.Exists(sDestinationPath) = True Then

                'Back-up the databases
                frmMain.Cursor = Cursors.WaitCursor

                'DATABASES
                sSourcePath = gsSystemPath & "\Databases\"
                diDirectory = New System.IO.DirectoryInfo(sSourcePath)
                ' CreateDirectory returns the existing folder if it is already there, so repeated
                ' backups reuse the same subfolder. It runs before the source check, so the
                ' subfolder is created even when its source folder is absent.
                diDirectoryCopy = System.IO.Directory.CreateDirectory(sDestinationPath & "\" & diDirectory.Name)
                If System.IO.Directory.Exists(sSourcePath) Then
                    Call CopyFilesAndFolders(diDirectory, diDirectoryCopy)
                End If

                'PATTERNS
                sSourcePath = gsSystemPath & "\Patterns\"
                diDirectory = New System.IO.DirectoryInfo(sSourcePath)
                diDirectoryCopy = System.IO.Directory.CreateDirectory(sDestinationPath & "\" & diDirectory.Name)
                If System.IO.Directory.Exists(sSourcePath) Then
                    Call CopyFilesAndFolders(diDirectory, diDirectoryCopy)
                End If

                'STYLES
                sSourcePath = gsSystemPath & "\Styles\"
                diDirectory = New System.IO.DirectoryInfo(sSourcePath)
                diDirectoryCopy = System.IO.Directory.CreateDirectory(sDestinationPath & "\" & diDirectory.Name)
                If System.IO.Directory.Exists(sSourcePath) Then
                    Call CopyFilesAndFolders(diDirectory, diDirectoryCopy)
                End If
                frmMain.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Failures are logged through GeneralErrorNoDialog rather than shown in a dialog. The
            ' wait cursor is reset here because the reset at the end of the Try is skipped when an
            ' error occurs.
            Call GeneralErrorNoDialog(sProcName, ex)
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

End Module
