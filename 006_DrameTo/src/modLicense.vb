''' <summary>
''' Reads the licence record if its INI file is present, then sets the program's retail or
''' evaluation state and opens the main and welcome forms. StartProgram must run first because it
''' builds the INI path and loads the record. StatusChanged then takes retail mode from
''' udtModules.PDS and picks the starting measurement chart for the current body type. Both routines
''' send any exception to GeneralError with their own method name.
''' </summary>
Module modLicense
#Region "Variables"
    Private sFileName As String = ""
#End Region


#Region "Main Code"
    Friend Sub StartProgram()
        Try
            gbReleaseMode = True
            ' The INI file is looked for in the system folder; when it is absent no licence record
            ' is loaded, and StatusChanged still runs with whatever state udtModules already
            ' holds.
            sFileName = gsSystemPath & "\" & GetINIFile()
            If System.IO.File.Exists(sFileName) Then
                LoadLicenseRecord()
            Else
            End If

            StatusChanged()

        Catch ex As Exception
            Dim source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

    Public Sub StatusChanged()
        Try

            gbRetailMode = udtModules.PDS

            ' The suffix is added on every call made while not in retail mode.
            If gbRetailMode = False Then udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"

            frmMain.Show()

            '=========================================
            '     MAIN CODE STARTS HERE
            '=========================================
            gsFormFlag = "frmWelcome"
            ShowForm()

            udtMeas.ChartType = 1

            Select Case udtGlobal.BodyType
                Case 0
                    ' The saved chart for the body type is tried first; the next test can replace
                    ' it with the sample chart. Or evaluates every operand, so
                    ' CheckforMeasurementRecord runs even in evaluation mode or when the name is
                    ' empty. A BodyType other than 0, 1 or 2 leaves ChartName unchanged.
                    If udtMeas.WomensChartName <> "" Then udtMeas.ChartName = udtMeas.WomensChartName
                    If gbRetailMode = False Or udtMeas.WomensChartName = "" Or CheckforMeasurementRecord() = False Then
                        udtMeas.WomensChartName = "Cameo_Sample_Client_Women"
                        udtMeas.ChartName = udtMeas.WomensChartName
                    End If

                Case 1
                    If udtMeas.MensChartName <> "" Then udtMeas.ChartName = udtMeas.MensChartName
                    If gbRetailMode = False Or udtMeas.MensChartName = "" Or CheckforMeasurementRecord() = False Then
                        udtMeas.MensChartName = "Cameo_Sample_Client_Men"
                        udtMeas.ChartName = udtMeas.MensChartName
                    End If

                Case 2
                    If udtMeas.ChildsChartName <> "" Then udtMeas.ChartName = udtMeas.ChildsChartName
                    If gbRetailMode = False Or udtMeas.ChildsChartName = "" Or CheckforMeasurementRecord() = False Then
                        udtMeas.ChildsChartName = "Cameo_Sample_Client_Child"
                        udtMeas.ChartName = udtMeas.ChildsChartName
                    End If
            End Select

            LoadMeasurementChart()

            frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName

        Catch ex As Exception
            Dim source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

#End Region


End Module
