Option Strict Off
Option Explicit On

Imports System.IO

Module modLicense

    Private sFileName As String = ""
    Friend Sub StartProgram()
        Dim bResult As Boolean
        Try
            'see if the registration record exists
            'Load the registration data
            gbReleaseMode = True

            ' With no licence file the program runs in evaluation mode; with one, the mode depends
            ' on LoadLicenseRecord.
            sFileName = gsSystemPath & "\" & GetINIFile()
            If File.Exists(sFileName) = True Then
                bResult = LoadLicenseRecord()
            Else
                'no registration record, so set the retail mode to false
                bResult = False
            End If

            StatusChanged(bResult)

        Catch ex As Exception
            Dim sHeader As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sHeader, ex)
        End Try

    End Sub

    Public Sub StatusChanged(result As Boolean)
        ' A zero licence ID or empty password forces evaluation mode even when the licence record
        ' loaded.
        If (udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "") Then
            result = False
        End If

        Try
            gbRetailMode = result

            'Now show the startup form, that shows the company license terms
            If gbRetailMode = False Then
                'Add evaluation ending
                udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"
            End If

            ' Show runs frmMain's Load, which copies ProgramTitle into the caption, so the suffix
            ' must be appended first.
            frmMain.Show()

            gsFormFlag = "frmWelcome"
            ' frmMain is an MDI container, so the welcome screen opens inside it.
            frmWelcome.MdiParent = frmMain
            frmWelcome.Show()

        Catch ex As Exception
            Dim sHeader As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sHeader, ex)
        End Try

    End Sub

End Module
