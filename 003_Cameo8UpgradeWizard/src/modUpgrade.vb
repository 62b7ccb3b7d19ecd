' Runs a one-pass migration of an older installation's data into the current system folders, with
' BeginUpgrade fixing the order of every step. It fetches the database password for the detected
' source version, backs up the old Databases folder (which also sets gsNewDBPath), and upgrades
' the file format of the backed-up databases when gbCameo6 is set. It then runs the settings,
' clients, charts, styles, schedules, photos, layouts and library-style loads against those
' backed-up files. Finally it copies style, pattern, drawing and summary folders plus four
' databases into the system path. Module fields carry the password and the current connection
' string between steps.
Option Explicit On

Imports System.IO
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic.FileIO

Module modUpgrade
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Starts empty and is passed to GetV7Codes or GetV6Codes before any connection string here is
    ''' built; every later connection string embeds its value at that point.
    ''' </summary>
    Dim sPassword As String = ""
    Dim iTriggerCode As Integer = 0
    ''' <summary>
    ''' Holds the connection string of the database UpgradeDB is working on, so its error log can
    ''' name the file that failed.
    ''' </summary>
    Dim sSourceDB As String = ""

    'Upgrade database tables and settings
    Friend Sub BeginUpgrade()
        Try
            ' Lets pending window messages be handled before the long synchronous run starts.
            Application.DoEvents()
            frmMain.Cursor = Cursors.WaitCursor

            frmUpgrade.ProgressBar1.Properties.Step = 1
            frmUpgrade.ProgressBar1.Properties.PercentView = True
            ' The maximum equals the number of PerformStep calls below: seven stages always, plus
            ' the photo stage when gbCameo6 is set, giving 8. Adding or removing a stage means
            ' changing this count too.
            frmUpgrade.ProgressBar1.Properties.Maximum = If(gbCameo6 = True, 8, 7)
            frmUpgrade.ProgressBar1.Properties.Minimum = 0

            If gbCameo7 = True Then
                GetV7Codes(sPassword, iTriggerCode)

            End If
            If gbCameo6 = True Then
                Call GetV6Codes(sPassword, iTriggerCode)
            End If
            ' Must come before UpgradeDB and every load, since it sets gsNewDBPath, the folder all
            ' their connection strings point at.
            Call BackupDatabases()

            If gbCameo6 = True Then
                ' The format upgrade runs only for a gbCameo6 source, and before any load opens
                ' the files.
                Call UpgradeDB()
            End If

            Call UpgradeSettings()

            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            Call UpgradeClients()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            Call UpgradeCharts()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            Call UpgradeStyles()
            ' Runs right after UpgradeStyles, so style records are loaded before their schedule
            ' dates.
            Call UpgradeStyleSchedules()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()
            If gbCameo6 = True Then
                Call UpgradeStylePhotos()        'from v6
                Call UpgradeChartsPhotos()        'from v6

                frmUpgrade.ProgressBar1.PerformStep()
                frmUpgrade.ProgressBar1.Update()
            End If

            Call UpgradeLayouts()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            ' Both branches run the same sequence of loads against the library styles database.
            If gbCameo7 = True Then
                Call UpgradeLibStylesFromV7()
            Else
                Call UpgradeLibStylesFromV6()
            End If

            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            Call CopyAllFiles()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            sMsg = "The upgrade to Cameo v8 has been completed.  Please launch Cameo and check your data for accuracy."
            iResponse = CustomBox(sMsg, 1)
            frmUpgrade.ProgressBar1.Visible = False

            ' The flag is set and saved only after every stage has returned and the completion
            ' message has been shown; an exception reaching the handler below leaves it unset.
            udtGlobal.Upgraded = True
            Call UpdateGlobalSettings()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Restores the cursor whether the upgrade finished or failed.
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    'Backup db folder
    '********************************************************************************************************************
    Friend Sub BackupDatabases()
        Try
            Dim sOldDBPath As String = gsCameoPrevPath & "\" & "Databases" & "\"
            Dim sNewBackupDBPath As String = gsSystemPath & "\" & "BackUp" & "\"

            ' Nothing is copied unless the BackUp folder already exists. The copy goes into a
            ' subfolder named after the old databases folder, BackUp\Databases, which is where
            ' UpgradeDB and the loads look for the files.
            If Directory.Exists(sNewBackupDBPath) = True Then
                Dim di As DirectoryInfo = Directory.CreateDirectory(sNewBackupDBPath & "\" & (New DirectoryInfo(sOldDBPath)).Name)
                If Directory.Exists(sOldDBPath) = True Then
                    CopyFilesAndFolders(New DirectoryInfo(sOldDBPath), di)
                End If

            End If

            ' Set whether or not the copy happened, so later steps always point at the BackUp
            ' folder even if it holds no databases.
            gsNewDBPath = gsSystemPath & "\" & "BackUp"
        Catch ex As Exception
            ' Errors are logged without a dialog and the upgrade carries on.
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    'Upgrade v7 database indexes
    '*****************************************
    Private Sub UpgradeDB()
        ' Each database gets its own Try, so a failing file is logged and the next one is still
        ' processed; files that are absent are skipped by the existence check.
        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoStyles.sdf") Then
                Dim oCompressDBASD As New SqlCeEngine(sSourceDB)
                ' SqlCeEngine.Upgrade rewrites an older-format database file in place in the
                ' current format.
                oCompressDBASD.Upgrade(sSourceDB)

            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoGrading.sdf;" & "Password=" & sPassword & ";"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoGrading.sdf") Then
                Dim oCompressDBAGR As New SqlCeEngine(sSourceDB)
                oCompressDBAGR.Upgrade(sSourceDB)
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            ' Materials, Photos, Specs and SpecTemplates are opened without a password, while
            ' Styles, Grading, MTF and LibStyles use sPassword.
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoMaterials.sdf;"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoMaterials.sdf") Then
                Dim oCompressDBAMA As New SqlCeEngine(sSourceDB)
                oCompressDBAMA.Upgrade(sSourceDB)
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoMTF.sdf;" & "Password=" & sPassword & ";"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoMTF.sdf") Then
                Dim oCompressDBMTF As New SqlCeEngine(sSourceDB)
                oCompressDBMTF.Upgrade(sSourceDB)
            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoPhotos.sdf;"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoPhotos.sdf") Then
                Dim oCompressDBAPH As New SqlCeEngine(sSourceDB)
                oCompressDBAPH.Upgrade(sSourceDB)
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoSpecs.sdf;"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoSpecs.sdf") Then
                Dim oCompressDBASP As New SqlCeEngine(sSourceDB)
                oCompressDBASP.Upgrade(sSourceDB)
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoSpecTemplates.sdf;"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoSpecTemplates.sdf") Then
                Dim oCompressDBAST As New SqlCeEngine(sSourceDB)
                oCompressDBAST.Upgrade(sSourceDB)
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Try
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoLibStyles.sdf;" & "Password=" & sPassword & ";"
            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoLibStyles.sdf") Then
                Dim oCompressDBALS As New SqlCeEngine(sSourceDB)
                oCompressDBALS.Upgrade(sSourceDB)
            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        'Compact CameoGrading
        Try
            ' This block uses its own pair of old and new passwords rather than sPassword, and
            ' runs after the Grading upgrade above so it opens a current-format file.
            Dim sPWSrc As String = "<GRADING_DB_PASSWORD_OLD>"
            Dim sPWDest As String = "<GRADING_DB_PASSWORD_NEW>"
            sSourceDB = "Data Source=" & gsNewDBPath & "\Databases\CameoGrading.sdf;" & "Password=" & sPWSrc & ";"

            If System.IO.File.Exists(gsNewDBPath & "\Databases" & "\CameoGrading.sdf") Then

                Dim sqlce As New SqlCeEngine(sSourceDB)
                ' Compacting with Nothing rewrites the file in place with its existing settings.
                sqlce.Compact(Nothing)

                ' An empty Data Source compacts in place again, this time applying the password
                ' from this string, so any later open of this file needs that password.
                sqlce.Compact("Data Source=; Password=" & sPWDest)

            End If

        Catch ex As Exception
            Call GeneralErrorNoDialog(sSourceDB & " " & System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Friend Sub UpgradeLibStylesFromV7()

        ' The four loads share one connection string and run before UpdateLibDefaults, which
        ' builds the same string again for the defaults records.
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoLibStyles.sdf;" & "Password=" & sPassword & ";"

        Call LoadV6StyleRecord(sSource)

        Call LoadV6LibStyleSettings(sSource)

        Call LoadV6LibStyleSettings2(sSource)

        Call LoadV6LibStyleText(sSource)

        Call UpdateLibDefaults()
    End Sub

    Friend Sub UpgradeLibStylesFromV6()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoLibStyles.sdf;" & "Password=" & sPassword & ";"

        Call LoadV6StyleRecord(sSource)
        Call LoadV6LibStyleSettings(sSource)
        Call LoadV6LibStyleSettings2(sSource)
        Call LoadV6LibStyleText(sSource)

        Call UpdateLibDefaults()

    End Sub

    Friend Sub UpgradeSettings()
        ' The handler logs an error in any call and carries on with the remaining loads.
        On Error GoTo ErrorHandler

        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

        ' The doubled parentheses make the argument an expression, so the callee receives a copy
        ' and cannot change sSource even if its parameter is ByRef.
        Call LoadCompanyInfo((sSource))

        Call LoadGarmentTypes((sSource))


        Call LoadSeasons(sSource)


        Call LoadOldMeasureSettings(sSource)

        ' These three loads take no connection string, so they do not depend on gsNewDBPath or
        ' sPassword here.
        Call LoadMTFSettings()
        Call LoadPDSSettings()
        Call LoadReportDataSettings()


        ' Keeps normal flow from falling into the handler.
        Exit Sub

ErrorHandler:
        Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, Err.GetException())
        ' Resumes at the statement after the failing call, so one bad load does not stop the rest.
        Resume Next
    End Sub
    Friend Sub UpdateLibDefaults()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoLibStyles.sdf;" & "Password=" & sPassword & ";"
        ' Opens the library styles database again, after the library loads in the caller have run.
        Call LoadFitDefaultsRecord((sSource))

        Call LoadDesignDefaultsRecord((sSource))

    End Sub

    Friend Sub UpgradeClients()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"
        Call LoadClients((sSource))


    End Sub
    Friend Sub UpgradeCharts()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"
        Call LoadMeasurementCharts((sSource))

        Call LoadOptionalMeasurementChart((sSource))

    End Sub

    Friend Sub UpgradeLayouts()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

        Call LoadLayouts(sSource)

        ' Runs after LoadLayouts and takes no connection string.
        Call LoadLayoutSettings()

    End Sub
    Friend Sub UpgradeStylePhotos()          'from v6
        ' This check repeats the caller's check, so a call made when gbCameo6 is not set does
        ' nothing.
        If gbCameo6 = True Then

            Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

            'fix the style photos
            Call StylePhotosUpdate(sSource)

        End If

    End Sub

    Friend Sub UpgradeChartsPhotos()          'from v6
        If gbCameo6 = True Then

            Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

            'fix the chart photos
            Call ChartsPhotosUpdate(sSource)
        End If

    End Sub

    Friend Sub UpgradeStyles()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

        ' The three style loads use the same styles database in a fixed order: styles, then
        ' patterns, then darts.
        Call LoadStyles(sSource)

        Call LoadStylesPatterns(sSource)

        Call LoadStylesDarts(sSource)

    End Sub


    Friend Sub UpgradeStyleSchedules()
        Dim sSource As String = "Data Source=" & gsNewDBPath & "\Databases\CameoStyles.sdf;" & "Password=" & sPassword & ";"

        Call LoadDates(sSource)

    End Sub

    ' This routine copies all non-client styles to the styles folder. It also copies all
    ' patterns files, summary files, and technical drawings
    Friend Sub CopyAllFiles()

        Try
            ' Copy all non-client style files
            gsOldFilePath = gsCameoPrevPath & "\" & "Styles" & "\"
            ' gsOldFilePath and gsNewFilePath are shared globals reused for every pair, so each
            ' source is set together with its target just before its existence check.
            gsNewFilePath = gsSystemPath & "\" & "Styles" & "\"
            If Directory.Exists(gsOldFilePath) = True Then
                ' With True, CopyDirectory overwrites files already in the target and creates the
                ' target folder when it is missing; a missing source folder is skipped.
                My.Computer.FileSystem.CopyDirectory((gsOldFilePath), (gsNewFilePath), True)
            End If

            ' Copy all pattern files
            gsOldFilePath = gsCameoPrevPath & "\" & "Patterns" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Patterns" & "\"
            If Directory.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyDirectory((gsOldFilePath), (gsNewFilePath), True)
            End If

            ' Copy all technical drawing files
            gsOldFilePath = gsCameoPrevPath & "\" & "Styles\Images\TechDrawings" & "\"
            ' Drawings land in a top-level TechDrawings folder; the Styles copy above has already
            ' brought the same files along under Styles\Images\TechDrawings.
            gsNewFilePath = gsSystemPath & "\" & "TechDrawings" & "\"
            If Directory.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyDirectory((gsOldFilePath), (gsNewFilePath), True)
            End If

            ' Copy all summary files
            gsOldFilePath = gsCameoPrevPath & "\" & "Summaries" & "\"
            ' Summaries are placed under the new Styles folder rather than at the top level.
            gsNewFilePath = gsSystemPath & "\" & "Styles" & "\" & "Summaries" & "\"
            If Directory.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyDirectory((gsOldFilePath), (gsNewFilePath), True)
            End If


            'copy databases that have changed (Grading, Materials, Specs, SpecTemplates)
            gsOldFilePath = gsNewDBPath & "\Databases" & "\CameoGrading.sdf"
            gsNewFilePath = gsSystemPath & "\" & "Databases" & "\CameoGrading.sdf"
            If File.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyFile((gsOldFilePath), (gsNewFilePath), True)
            End If

            gsOldFilePath = gsNewDBPath & "\Databases" & "\CameoMaterials.sdf"
            gsNewFilePath = gsSystemPath & "\" & "Databases" & "\CameoMaterials.sdf"
            If File.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyFile((gsOldFilePath), (gsNewFilePath), True)
            End If
            gsOldFilePath = gsNewDBPath & "\Databases" & "\CameoSpecs.sdf"
            gsNewFilePath = gsSystemPath & "\" & "Databases" & "\CameoSpecs.sdf"
            If File.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyFile((gsOldFilePath), (gsNewFilePath), True)
            End If
            gsOldFilePath = gsNewDBPath & "\Databases" & "\CameoSpecTemplates.sdf"
            gsNewFilePath = gsSystemPath & "\" & "Databases" & "\CameoSpecTemplates.sdf"
            If File.Exists(gsOldFilePath) = True Then
                My.Computer.FileSystem.CopyFile((gsOldFilePath), (gsNewFilePath), True)
            End If

        Catch ex As Exception
            ' A single Try covers every copy, so the first failure skips all remaining ones.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try


    End Sub

End Module
