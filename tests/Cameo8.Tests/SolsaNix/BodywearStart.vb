Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' Sets the Women's Bodywear Library up as its start does (My.MyApplication's Startup) from the
    ''' install folder that holds SolsaNix.exe: no Cameo8.ini, so StartProgram leaves it in evaluation
    ''' mode with the sample chart, frmMain and the welcome screen. All the bodywear tests run in one
    ''' collection on one thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module BodywearStart
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            ' The install folder (the test runner may load a shadow copy of the program); the paths
            ' modLIBGlobals builds from it when the module starts are set from it again.
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
            gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
            gsDefaultsRTF = gsSystemPath & "\Contents\Summary\defaults.docx"
            gsDesignerImagesPath = gsSystemPath & "\Drawings\Designer\"
            gsMeasChartHTML = gsSystemPath & "\Contents\HTML\Chart.htm"
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Women's Bodywear Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 4
                .ProgramExt = "BLB"
                .CameoModule = ModuleName.Library
                .BodyType = BodyTypes.MultiSize
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens a garment screen as a welcome-screen button does (the button's Tag is the garment
        ''' type; ChangeGarmentType picks the screen and ShowForm opens it), after closing the
        ''' garment screen an earlier test left open, so the screen loads afresh.
        ''' </summary>
        Friend Sub OpenGarmentType(ByVal iGarmentType As Integer)
            Start()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            Application.DoEvents()
            giGarmentType = iGarmentType
            gsPrevFormLoadedFlag = String.Empty
            ChangeGarmentType()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Picks a style in the open screen's style list as a click does (lstMainStyles_Click): the
        ''' upper style, or the lower one on the pants and skirts screens; SetStyleOptions redraws.
        ''' </summary>
        Friend Sub PickStyle(ByVal sStyle As String)
            If giGarmentType = PANTS Or giGarmentType = SKIRTS Then
                udtStyleText.LStyle = sStyle
                GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
            Else
                udtStyleText.UStyle = sStyle
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            End If
            SetStyleOptions("Style")
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Runs a print step and answers the engine's print dialog if it comes up (closing it without
        ''' printing); True when the dialog was shown.
        ''' </summary>
        Friend Function WatchPrintDialog(ByVal printStep As Action) As Boolean
            Dim bShown As Boolean = False
            Using t As New Timer()
                t.Interval = 100
                AddHandler t.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If TypeOf f Is CADEngine.NET.PrintDlg Then
                                               If f.Visible Then
                                                   bShown = True
                                                   f.Close()
                                               End If
                                           ElseIf f.Modal Then
                                               f.DialogResult = DialogResult.Cancel
                                           End If
                                       Next
                                   End Sub
                t.Start()
                printStep()
                ' the print screen's printer setup may still come up after it closed: answered here
                Dim tEnd As Date = Now.AddSeconds(2)
                While Now < tEnd
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                t.Stop()
            End Using
            Return bShown
        End Function

        ''' <summary>The screen a home-screen button opens for a garment type (as ChangeGarmentType picks it).</summary>
        Friend Function FormFor(ByVal iGarmentType As Integer) As String
            giGarmentType = iGarmentType
            Return GetFormNameForCreateStyle()
        End Function

        ''' <summary>
        ''' Saves the sample chart under another name with other chest, waist, hip and bra bust
        ''' circumferences as the measurement screen's Save does behind the licence check
        ''' (SaveMeasurementChart) and loads it as the start loads the stored chart.
        ''' </summary>
        Friend Sub SaveAndLoadChart(ByVal sName As String, ByVal dChest As Double, ByVal dWaist As Double, ByVal dHip As Double, ByVal dBraBust As Double)
            Start()
            udtMeas.ChartName = sName
            udtMeas.ChestCir = dChest
            udtMeas.WaistCir = dWaist
            udtMeas.HipCir = dHip
            udtMeas.BraBustCir = dBraBust
            SaveMeasurementChart()
            LoadMeasurementChart()
        End Sub

        ''' <summary>Deletes a chart SaveAndLoadChart made and loads the sample chart again.</summary>
        Friend Sub DropChart(ByVal sName As String)
            udtMeas.ChartName = sName
            DeleteMeasurementRecord()
            My.MyProject.Forms.frmMeasure.Dispose()
            udtMeas.ChartName = "Cameo_Sample_Client_Women"
            LoadMeasurementChart()
            SetInitialMeasurements()
        End Sub

        ''' <summary>Number of entities in a drawing.</summary>
        Friend Function EntityCount(cad As CADEngine.NET.CADControl) As Integer
            Dim lHandle As Long
            Dim iCount As Integer = 0
            Dim bOK As Boolean = cad.First(lHandle)
            While bOK
                iCount += 1
                bOK = cad.Next(lHandle)
            End While
            Return iCount
        End Function
    End Module

    <Xunit.CollectionDefinition("SolsaNix", DisableParallelization:=True)>
    Public Class BodywearCollection
    End Class

End Namespace
