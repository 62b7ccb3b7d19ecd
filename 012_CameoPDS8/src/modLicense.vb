' Runs the start-up license check and opens the first window. StartProgram marks release mode,
' records whether a connection is available, and loads the license record only if the license file
' exists beside the executable, then hands the outcome to StatusChanged. StatusChanged sets
' gbRetailMode, marks the title as an evaluation when unlicensed or when the PDS module is off,
' and shows either the patterns or the welcome form maximized inside frmMain.
Imports com.softwarekey.Client.Compatibility

Module modLicense
#Region "Licensing"
    Private sFileName As String
    Friend Sub StartProgram()
        Try
            gbReleaseMode = True 'comment out for debug
            gbInternetConnection = IsConnectionAvailable()
            sFileName = gsSystemPath & "\" & GetINIFile()
            Dim bResult As Boolean
            If System.IO.File.Exists(sFileName) Then
                bResult = LoadLicenseRecord()
            Else
                bResult = False 'file does not exist
            End If
            Call StatusChanged(bResult)
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
        End Try
    End Sub
    Public Sub StatusChanged(ByVal result As Boolean)
        ' Even a successful load counts as unlicensed when either the license ID is 0 or the
        ' password is empty.
        If (udtGlobal.LicenseID = 0) Or (udtGlobal.LicensePW = String.Empty) Then
            result = False
        End If
        Try
            gbRetailMode = result
            If gbRetailMode = False Or udtModules.PDS = False Then
                ' The suffix is appended, not set, so each call adds another one.
                udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"
            End If
            If udtGlobal.OpenPDS Then 'license or not, open pds to overall selection screen
                'after the licensing
                frmPatterns.MdiParent = frmMain
                frmPatterns.WindowState = FormWindowState.Maximized
                frmPatterns.Show()
            Else
                frmWelcome.MdiParent = frmMain
                frmWelcome.WindowState = FormWindowState.Maximized
                frmWelcome.Show()
            End If
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
        End Try
    End Sub
#End Region
End Module
