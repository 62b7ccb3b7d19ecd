Imports System.IO

' The Men's Library's licence start (005's modLicense is the children's: its title, module flag and
' sample chart); the licence record itself is read by 005's modLicenseNET.
Module modLicense

    Private sFileName As String

    Friend Sub StartProgram()

        Dim result As Boolean

        Try
            gbReleaseMode = True

            ' Without the licence file the program starts in evaluation mode.
            sFileName = gsSystemPath & "\" & GetINIFile()
            If File.Exists(sFileName) Then
                result = LoadLicenseRecord()
            Else
                result = False
            End If

            StatusChanged(result)

        Catch excep As System.Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    Public Sub StatusChanged(result As Boolean)

        ' A missing licence ID or password forces evaluation mode.
        If (udtGlobal.LicenseID = 0) Or (udtGlobal.LicensePW = "") Then result = False

        Try
            gbRetailMode = result

            ' The full title needs both a valid licence and the CYVERA module flag.
            If gbRetailMode And udtModules.CYVERA = True Then
                udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Men's Library"
            Else
                udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Men's Library Evaluation"
            End If

            frmMain.Show()
            gsFormFlag = "frmWelcome"
            frmWelcome.MdiParent = frmMain
            frmWelcome.Show()

            If udtMeas.MensChartName <> "" Then udtMeas.ChartName = udtMeas.MensChartName

            ' Evaluation mode, no stored name or a missing chart load the men's sample chart.
            If (Not gbRetailMode) Or (udtMeas.MensChartName = "") Or Not CheckforMeasurementRecord() Then
                udtMeas.MensChartName = "Cameo_Sample_Client_Men"
                udtMeas.ChartName = udtMeas.MensChartName
            End If

            LoadMeasurementChart()

            If gbChartLoadedFlag = False Then udtMeas.ChartName = ""
            If gbChartLoadedFlag Then frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName

        Catch excep As System.Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

End Module
