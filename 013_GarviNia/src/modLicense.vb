''' <summary>
''' Starts the program after deciding whether it runs as a licensed retail copy. StartProgram looks
''' for the INI file under gsSystemPath and loads the license record if it exists, then hands the
''' result to StatusChanged. StatusChanged sets the retail flag, adjusts the title, shows the main
''' and welcome forms, and picks and loads a measurement chart, falling back to the sample chart
''' outside retail mode or when no usable women's chart exists.
''' </summary>
Module modLicense
    Private sFileName As String

    Friend Sub StartProgram()
        Try
            gbReleaseMode = True
            sFileName = gsSystemPath & "\" & GetINIFile()
            Dim bResult As Boolean
            If (IO.File.Exists(sFileName)) Then
                bResult = LoadLicenseRecord()
            Else
                bResult = False
            End If

            StatusChanged(bResult)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Return
        End Try
    End Sub

    Public Sub StatusChanged(ByVal result As Boolean)
        ' Both a nonzero ID and a non-empty password are required; otherwise even a successful
        ' license load yields evaluation mode.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = String.Empty Then
            result = False
        End If

        Try
            gbRetailMode = result

            ' A retail copy still shows Evaluation in the title when the VELROVEX module is off.
            If gbRetailMode = False Or udtModules.VELROVEX = False Then udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"

            frmMain.Show()
            gsFormFlag = "frmWelcome"
            frmWelcome.MdiParent = frmMain
            frmWelcome.Show()

            If udtMeas.WomensChartName <> "" Then udtMeas.ChartName = udtMeas.WomensChartName

            ' Or does not short-circuit, so CheckforMeasurementRecord is called even when an
            ' earlier condition already selects the sample chart.
            If gbRetailMode = False Or udtMeas.WomensChartName = "" Or Not CheckforMeasurementRecord() Then
                udtMeas.WomensChartName = "Cameo_Sample_Client_Women"
                udtMeas.ChartName = udtMeas.WomensChartName
            End If

            LoadMeasurementChart()
            If gbChartLoadedFlag = False Then
                udtMeas.ChartName = String.Empty
            End If
            If gbChartLoadedFlag Then
                frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Return
        End Try

    End Sub
End Module
