''' <summary>
''' Starts the program: records whether a network connection is available, and loads the license
''' record if the license file exists. StatusChanged then sets retail or evaluation mode and opens
''' the main and welcome forms.
''' </summary>
Module modLicense

    Dim sFileName As String = ""

    Friend Sub StartProgram()
        Dim result As Boolean

        Try
            gbReleaseMode = True
            gbInternetConnection = IsConnectionAvailable()

            sFileName = gsSystemPath & "\" & GetINIFile()

            If IO.File.Exists(sFileName) Then
                result = LoadLicenseRecord()
            Else
                result = False
            End If

            StatusChanged(result)

            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Public Sub StatusChanged(ByVal result As Boolean)
        ' A missing license ID or an empty password forces evaluation mode, even when the caller
        ' passed True.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then result = False

        Try
            gbRetailMode = result

            If gbRetailMode = False Or udtModules.PDS = False Then
                udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"
            End If

            frmMain.Show()
            gsFormFlag = "frmWelcome"
            ShowForm()
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
