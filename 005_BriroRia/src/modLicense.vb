Imports System.IO

Module modLicense

  Private sFileName As String

  Friend Sub StartProgram()

    Dim result As Boolean

    Try


      gbReleaseMode = True

      ' The licence file is looked for directly in the system folder. If it is absent, the program
      ' starts in evaluation mode instead of failing.
      sFileName = gsSystemPath & "\" & GetINIFile()

      ' look in the current program directory for the ini file
      If File.Exists(sFileName) Then

        result = LoadLicenseRecord()

      Else

        result = False

      End If

      ' StatusChanged opens the windows, so an exception before this point leaves the program with
      ' no main window.
      StatusChanged(result)

    Catch excep As System.Exception

      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, excep)

    End Try

  End Sub

  Public Sub StatusChanged(result As Boolean)
    ' <summary>
    ' Using the results of the license check
    ' adjust for file security
    ' </summary>
    ' <param name="result"></param>
    ' <remarks></remarks>

    If (udtGlobal.LicenseID = 0) Or
       (udtGlobal.LicensePW = "") Then

      ' A missing licence ID or password overrides a successful licence check and forces
      ' evaluation mode.
      result = False

    End If

    Try


      gbRetailMode = result

      ' The full title needs both a valid licence and the VELSANIA module flag. A licence alone still
      ' shows Evaluation.
      If gbRetailMode And udtModules.VELSANIA = True Then

        udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Children's Library"

      Else

        udtGlobal.ProgramTitle = "Cameo© v8 Apparel Software System - Children's Library Evaluation"

      End If

      frmMain.Show()
      gsFormFlag = "frmWelcome"
      frmWelcome.MdiParent = frmMain
      frmWelcome.Show()

      ' if we have a name for the child's chart
      ' use it as the chart name to load.

      If udtMeas.ChildsChartName <> "" Then
        udtMeas.ChartName = udtMeas.ChildsChartName
      End If

      ' Does the Client Exist?
      ' If not then make up a chart name to get by
      If (Not gbRetailMode) Or
         (udtMeas.ChildsChartName = "") Or
         Not CheckforMeasurementRecord() Then

        ' Evaluation mode always loads the sample chart, even when a child's chart name is stored.
        udtMeas.ChildsChartName = "Cameo_Sample_Client_Child"
        udtMeas.ChartName = udtMeas.ChildsChartName

      End If

      LoadMeasurementChart()

      ' The chart name is cleared on a failed load so the status bar never names a chart that did
      ' not load.
      If gbChartLoadedFlag = False Then
        udtMeas.ChartName = ""
      End If

      If gbChartLoadedFlag Then

        frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName 'Status Bar - Chart Name

      End If

    Catch excep As System.Exception

      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, excep)

    End Try

  End Sub

End Module
