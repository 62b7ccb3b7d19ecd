Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' Sets the Children's Library up as its start does (My.MyApplication's Startup) from the install
    ''' folder that holds CameoVELSANIA8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation
    ''' mode with the sample chart, frmMain and the welcome screen. All its tests run in one
    ''' collection on one thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module ChildrenStart
        Private bStarted As Boolean
        Private WithEvents tmrBoxes As Timer
        ''' <summary>The text of each message box (CustomBox, frmDialog) the program showed.</summary>
        Friend Boxes As New List(Of String)
        ''' <summary>Whether the welcome screen showed when the start was over (a later test may open a garment screen).</summary>
        Friend bWelcomeAtStart As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            ' The install folder (the test runner may load a shadow copy of the program); the paths
            ' modLIBGlobals builds from it when the module starts are set from it again.
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsCollectionsStyles = gsSystemPath & "\Drawings\Collections\"
            gsCollectionsHTML = gsSystemPath & "\Contents\HTML\collections.htm"
            gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
            gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
            gsDefaultsRTF = gsSystemPath & "\Contents\Summary\defaults.docx"
            gsDesignerImagesPath = gsSystemPath & "\Drawings\Designer\"
            gsMeasChartHTML = gsSystemPath & "\Contents\HTML\Chart.htm"
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Children's Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 2
                .ProgramExt = "VELSANIA"
                .CameoModule = 6
                .BodyType = 2
            End With
            gbReleaseMode = True
            tmrBoxes = New Timer With {.Interval = 200}
            tmrBoxes.Start()
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
            bWelcomeAtStart = My.MyProject.Forms.frmWelcome.Visible
        End Sub

        ''' <summary>Answers a modal message box with Yes where it asks, else with OK.</summary>
        Private Sub tmrBoxes_Tick(sender As Object, e As EventArgs) Handles tmrBoxes.Tick
            Dim dlg = My.MyProject.Forms.frmDialog
            If dlg.Visible AndAlso dlg.Modal Then
                Boxes.Add(dlg.lblInfo.Text)
                If dlg.btn2.Visible Then dlg.btn2.PerformClick() Else dlg.btn0.PerformClick()
            End If
        End Sub

        ''' <summary>
        ''' Writes a style's records as frmSave's Save does behind the licence check (SaveStyleRecord
        ''' for the garment screen open), so the catalogue and the print list have a style to show.
        ''' </summary>
        Friend Sub SaveTestStyle(ByVal sName As String)
            udtStyle.StyleName = sName
            udtStyle.DateEntered = Today.ToShortDateString
            udtStyle.StyleActive = True
            If CheckForStyleRecord() Then UpdateStyleRecord() Else SaveStyleRecord()
        End Sub

        ''' <summary>
        ''' Opens a garment screen as the welcome screen's buttons do (gsFormFlag, ShowForm), after
        ''' closing the garment screen an earlier test left open, so the screen loads afresh.
        ''' </summary>
        Friend Sub OpenGarmentForm(ByVal sForm As String)
            Start()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            Application.DoEvents()
            gsFormFlag = sForm
            ShowForm()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens a garment screen from the welcome screen's button as a user does: ChangeGarmentType works out
        ''' the chart's derived measurements before the screen drafts. Returns the screen.
        ''' </summary>
        Friend Function OpenFromWelcome(ByVal sButton As String) As Form
            OpenGarmentForm("frmBlouses")
            GarmentToolbars("tbHome")
            Application.DoEvents()
            CType(My.MyProject.Forms.frmWelcome.Controls.Find(sButton, True)(0), DevExpress.XtraEditors.SimpleButton).PerformClick()
            Return My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name <> "frmWelcome")
        End Function

        ''' <summary>
        ''' Saves the sample chart under another name, age (as the age list offers it), chest, waist and hip as the
        ''' measurement screen's Save does behind the licence check (SaveMeasurementChart), then loads it as the
        ''' program's start loads the stored chart (LoadMeasurementChart).
        ''' </summary>
        Friend Sub SaveAndLoadChart(ByVal sName As String, ByVal sAge As String, ByVal dChest As Double, ByVal dWaist As Double, ByVal dHip As Double)
            Start()
            udtMeas.ChartName = sName
            udtMeas.Age = sAge
            udtMeas.ChestCir = dChest
            udtMeas.WaistCir = dWaist
            udtMeas.HipCir = dHip
            SaveMeasurementChart()
            LoadMeasurementChart()
        End Sub

        ''' <summary>Deletes a chart SaveAndLoadChart made and loads the sample chart again, as the start does.</summary>
        Friend Sub DropChart(ByVal sName As String)
            udtMeas.ChartName = sName
            DeleteMeasurementRecord()
            ' Saving and deleting refresh the measurement screen's chart list, which makes the screen's default
            ' instance without showing it; the screen opens afresh next time.
            My.MyProject.Forms.frmMeasure.Dispose()
            udtMeas.ChartName = "Cameo_Sample_Client_Child"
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

    <Xunit.CollectionDefinition("BriroRia", DisableParallelization:=True)>
    Public Class ChildrenCollection
    End Class

End Namespace
