' Runs the startup licensing check and routes the user to the right first screen. StartProgram
' checks internet access and looks for the license file. If the file exists, it reads the license
' ID, asks for the current status only when online, and loads the license record. The outcome goes
' to StatusChanged, which sets retail or evaluation mode, shows the main form and chooses the next
' form. On a retail first launch it shows one-time prompts. On later retail launches it offers an
' update when online, and accepting that update ends the process.
Imports System.IO.File
Imports DevExpress.Utils

Module modLicense
    ''' <summary>
    ''' Shared by every prompt in this module and overwritten before each dialog.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private sFileName As String


    Friend Sub StartProgram()
        Try
            '   Check whether connection to the internet is available
            gbInternetConnection = IsConnectionAvailable()

            '   Check to see whether the license file exists
            sFileName = gsSystemPath & "\" & GetINIFile()       'License File

            Dim bResult As Boolean
            ' Exists comes from the imported System.IO.File.
            If Exists(sFileName) Then
                GetLicenseID()
                If gbInternetConnection Then    'Only check if internet is available
                    GetCurrentLicenseStatus()
                End If

                bResult = LoadLicenseRecord()
            Else
                ' A missing license file sends StatusChanged down the evaluation path.
                bResult = False
            End If
            StatusChanged(bResult)

        Catch ex As Exception
            Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrProc, ex)
            Exit Sub
        End Try
    End Sub

    Public Sub StatusChanged(ByVal result As Boolean)
        ' Fetched at the start; it is used only if the user accepts an update.
        Dim sDownLoadLink As String = GetDownloadLink()

        ' Or evaluates both tests; a license ID of 0 or an empty password forces evaluation even
        ' when the caller passed True.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then result = False

        Try
            gbRetailMode = result   'False means the demo version, True is the full release
            udtModules.PDS = result
            gsFormFlag = "frmWelcome"

            ' For example, title T with LastUpdate U becomes "T - U", and in evaluation mode "T -
            ' U - Evaluation".
            udtGlobal.ProgramTitle &= " - " & udtGlobal.LastUpdate
            If Not gbRetailMode Then udtGlobal.ProgramTitle &= " - Evaluation"

            frmMain.Show()

            If gbRetailMode Then
                ' The flag is set before the prompts run, so this block runs only while
                ' LaunchInstance is still False.
                If Not udtGlobal.LaunchInstance Then
                    udtGlobal.LaunchInstance = True
                    If IO.Directory.Exists("C:\Cameo 7.0") Then
                        sMsg = "If you are upgrading from Cameo v7, we strongly recommend that you review the article on Importing Data on the Articles tab on the Help Center screen."
                        CustomBox(sMsg, 1)
                    End If

                    UpdateSettings()

                    sMsg = "To speed the learning Cameo process, make sure to view and print the Learning Cameo check list found on the Help Center home screen." & vbCrLf & vbCrLf
                    sMsg &= "Would you like to view the Introduction to Cameo video?"
                    ' A return value of 2 counts as acceptance in this dialog and in the update
                    ' dialog below.
                    iResponse = CustomBox(sMsg, 2)
                    ' The video is started only if it was accepted and the file exists.
                    If iResponse = 2 And Exists(gsSystemPath & "\Movies\StyleMgr\CameoIntro.mp4") Then
                        Process.Start(gsSystemPath & "\Movies\StyleMgr\CameoIntro.mp4")
                    End If
                    gsFormFlag = "frmWelcome"
                    ShowForm()
                Else
                    ' ShowForm runs with the "frmWelcome" flag set at the top of this Sub, before
                    ' the update check.
                    ShowForm()
                    If gbInternetConnection Then    'Don't bother checking for update if internet is not available
                        If CheckForUpdate() Then 'There is an update to the program available
                            gbShowUpdate = True     'Set the global flag so the form knows to display some notes

                            sMsg = "There is an update for this program available.  Would you like to close this program and download this update?"
                            iResponse = CustomBox(sMsg, 2)
                            ' On acceptance, it opens the download link, closes help if shown and
                            ' saves settings; the End in Finally then terminates the process even
                            ' if one of those steps threw.
                            If iResponse = 2 Then 'Open the download page and close the application
                                Try
                                    Process.Start(sDownLoadLink)
                                    If gbShowHelp Then frmHelp.Close()
                                    UpdateSettings()
                                Catch ex As Exception
                                    Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
                                    GeneralErrorNoDialog(sCurrProc, ex)
                                Finally
                                    End
                                End Try
                            Else
                                gsFormFlag = "frmWelcome"
                                ShowForm()
                            End If
                        Else
                            gsFormFlag = "frmWelcome"
                            ShowForm()
                        End If
                    Else
                        gsFormFlag = "frmWelcome"
                        ShowForm()
                    End If
                End If
            Else
                ' Evaluation mode, whether from a missing file, a failed load or incomplete
                ' credentials, goes to the license form instead of the welcome form.
                gsFormFlag = "frmLicense1"
                ShowForm()
            End If

            ' The main form's cursor is restored only after the routing above has finished.
            frmMain.Cursor = Cursors.Default

        Catch ex As Exception
            Dim sCurrProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrProc, ex)
            Exit Sub
        End Try
    End Sub
End Module
