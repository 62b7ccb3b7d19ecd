Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' Sets the Women's Daywear Library up as its start does (My.MyApplication's Startup) from the
    ''' install folder that holds CameoVELROVEX8.exe: no Cameo8.ini, so StartProgram leaves it in
    ''' evaluation mode with the sample chart, frmMain and the welcome screen. All GarviNia tests run in
    ''' one collection, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module DaywearStart
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            WatchDialogs()
            ' The install folder (the runner may load a shadow copy); the paths modLIBGlobals builds
            ' from it when the module starts are set from it again.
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
                .ProgramTitle = "Cameo v8 Women's Daywear Library"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 1
                .ProgramExt = "VELROVEX"
                .CameoModule = 4
                .BodyType = BodyType.Adult
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            FixStylesGarmentType()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Opens a screen as the welcome screen's buttons do (gsFormFlag, ShowForm), after closing
        ''' the screen an earlier test left open, so it loads afresh.
        ''' </summary>
        Friend Sub OpenForm(ByVal sForm As String)
            Start()
            Messages.Clear()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            Application.DoEvents()
            gsFormFlag = sForm
            ShowForm()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' The messages the program put up in its dialog (frmDialog, CustomBox) since the watch began;
        ''' a timer on the UI thread answers each with its first button, so a modal box does not stop
        ''' a test.
        ''' </summary>
        Friend ReadOnly Messages As New List(Of String)
        Private WithEvents tmrDialog As Timer

        Friend Sub WatchDialogs()
            Messages.Clear()
            If tmrDialog Is Nothing Then
                tmrDialog = New Timer With {.Interval = 200}
                tmrDialog.Start()
            End If
        End Sub

        Private Sub tmrDialog_Tick(sender As Object, e As EventArgs) Handles tmrDialog.Tick
            Dim dlg = My.MyProject.Forms.frmDialog
            If dlg.Visible Then
                Messages.Add(dlg.lblInfo.Text)
                If dlg.btn0.Visible Then dlg.btn0.PerformClick() Else dlg.btn1.PerformClick()
            End If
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

        ''' <summary>The entities of a drawing: kind, layer and extents of each.</summary>
        Friend Function Entities(cad As CADEngine.NET.CADControl) As List(Of (Kind As Long, Layer As Long, XLL As Double, YLL As Double, XUR As Double, YUR As Double))
            Dim lst As New List(Of (Kind As Long, Layer As Long, XLL As Double, YLL As Double, XUR As Double, YUR As Double))
            Dim lHandle As Long
            Dim bOK As Boolean = cad.First(lHandle)
            While bOK
                Dim xLL, yLL, xUR, yUR As Double
                cad.GetEntityExtents(lHandle, xLL, yLL, xUR, yUR)
                lst.Add((cad.GetKind(lHandle), cad.GetLayer(lHandle), xLL, yLL, xUR, yUR))
                bOK = cad.Next(lHandle)
            End While
            Return lst
        End Function
    End Module

    <Xunit.CollectionDefinition("Daywear", DisableParallelization:=True)>
    Public Class DaywearCollection
    End Class

End Namespace
