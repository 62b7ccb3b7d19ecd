Imports System.IO
Module modLicense

    Private sFileName As String

    ''' <summary>
    ''' Any exception here is reported through GeneralError and swallowed, so a failure before
    ''' StatusChanged leaves the main form unshown by this routine.
    ''' </summary>
    Friend Sub StartProgram()
        Try
            gbReleaseMode = True 'Control release mode of program
            gbInternetConnection = IsConnectionAvailable()
            'New sub for starting program after registration changed 09/30/09
            sFileName = gsSystemPath & "\" & GetINIFile() '** License.INI **
            Dim result As Boolean
            ' A missing licence file counts as a failed check and leads to the evaluation title.
            If File.Exists(sFileName) Then
                result = LoadLicenseRecord() 'Check Licence.INI file
            Else
                'No license.ini file, expiration, etc therefore failed
                result = False
            End If
            'then update
            StatusChanged(result)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Public Sub StatusChanged(ByVal result As Boolean)
        'The buttons in the status bar will enabled or disabled
        'depending on the result of the license learning module.
        'Licensed - enable
        'Not current licensed - disable
        'if license information hasn't been entered then license is failed
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then result = False
        Try
            gbRetailMode = result
            If gbRetailMode = True And udtModules.MTF = True Then
                udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Made To Fit"
            Else
                udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Made To Fit Evaluation"
            End If
            frmMain.Show()
            gsFormFlag = "frmWelcome"
            ShowForm()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try


    End Sub


End Module
