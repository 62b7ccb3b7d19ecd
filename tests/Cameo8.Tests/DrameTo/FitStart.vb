Namespace Global.DrameTo.Tests

    ''' <summary>
    ''' Sets Fit Garments up as its start does (My.MyApplication's Startup) from the install folder
    ''' that holds CameoFG8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode with the
    ''' sample chart of the body type, frmMain and the welcome screen. Message boxes the program
    ''' raises (CustomBox -> frmDialog) are answered and their text kept in Boxes; other modal
    ''' dialogs are closed and kept as "form:name". All the Fit Garments tests run in one collection.
    ''' </summary>
    Friend Module FitStart
        Private bStarted As Boolean
        Private WithEvents tmrBoxes As Timer
        Friend Boxes As New List(Of String)
        ''' <summary>The answer (button Tag) given to a message box with more than one button; 0 closes it.</summary>
        Friend Answer As Integer
        ''' <summary>A file dialog whose window is answered with FileAnswer and Open, as a user picks a file.</summary>
        Friend FileDialog As FileDialog
        Friend FileAnswer As String
        ''' <summary>The caption of the reminder box's button to press (Yes, No); Nothing closes the box.</summary>
        Friend ReminderAnswer As String

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            ' The install folder (the test runner may load a shadow copy of the program).
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsSummaryRTF = gsSystemPath & "\Contents\Summary\summary.docx"
            gsDimensionsRTF = gsSystemPath & "\Contents\Summary\dimensions.docx"
            gsDefaultsRTF = gsSystemPath & "\Contents\Summary\defaults.docx"
            gsMeasChartHTML = gsSystemPath & "\Contents\HTML\Chart.htm"
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Fit Garments"
                .ProgramShortName = "Cameo v8"
                .ProgramFlag = 2
                .ProgramExt = "FG"
                .CameoModule = 11
            End With
            gbReleaseMode = True
            ' Mono's file dialog may start in its Desktop folder (the user's Desktop), which a fresh machine lacks
            IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
            tmrBoxes = New Timer With {.Interval = 200}
            tmrBoxes.Start()
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        Private Sub tmrBoxes_Tick(sender As Object, e As EventArgs) Handles tmrBoxes.Tick
            Dim modal As New List(Of Form)
            For Each f As Form In Application.OpenForms
                If f.Visible AndAlso f.Modal Then modal.Add(f)
            Next
            For Each f In modal
                If f Is My.MyProject.Forms.frmDialog Then
                    Dim dlg = My.MyProject.Forms.frmDialog
                    Boxes.Add(dlg.lblInfo.Text)
                    Dim btnAnswer = {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}.FirstOrDefault(Function(b) b.Visible AndAlso CInt(b.Tag) = Answer)
                    If Answer > 0 AndAlso btnAnswer IsNot Nothing Then
                        btnAnswer.PerformClick()
                    Else
                        f.DialogResult = DialogResult.OK
                    End If
                ElseIf FileDialog IsNot Nothing AndAlso f Is FileDialogField("form") Then
                    Boxes.Add("file:" & FileAnswer)
                    CType(FileDialogField("fileNameComboBox"), ComboBox).Text = FileAnswer
                    ' clicked once the tick returns, so that a box the click raises is answered by the next tick
                    Dim btnOpen = CType(FileDialogField("openSaveButton"), Button)
                    f.BeginInvoke(New Action(AddressOf btnOpen.PerformClick))
                    FileDialog = Nothing
                ElseIf TypeOf f Is frmReminder AndAlso ReminderAnswer IsNot Nothing Then
                    Dim box = CType(f, frmReminder)
                    Boxes.Add("reminder:" & box.lblInfo.Text)
                    Call {box.btn0, box.btn1, box.btn2}.First(Function(b) b.Visible AndAlso b.Text = ReminderAnswer).PerformClick()
                Else
                    Boxes.Add("form:" & f.GetType().Name)
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>A control of Mono's file dialog window (System.Windows.Forms.FileDialog's own fields).</summary>
        Private Function FileDialogField(ByVal sName As String) As Object
            Return GetType(FileDialog).GetField(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(FileDialog)
        End Function

        ''' <summary>Lets queued messages and the box timer run for about ms milliseconds.</summary>
        Friend Sub Pump(Optional ByVal ms As Integer = 600)
            Dim t = Environment.TickCount
            While Environment.TickCount - t < ms
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Sub

        ''' <summary>
        ''' Loads the sample chart of a body type (0 women, 1 men, 2 children) as StatusChanged does
        ''' and goes back to the welcome screen with the tool bar's Home (the welcome screen of a
        ''' fresh start otherwise), so its Fit Garments button opens the sloper screen afresh.
        ''' </summary>
        Friend Sub Home(ByVal iBodyType As Integer)
            Start()
            If gsFormFlag <> "frmWelcome" Then GarmentToolbars("tbHome")
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
            udtGlobal.BodyType = iBodyType
            udtMeas.ChartName = {"Cameo_Sample_Client_Women", "Cameo_Sample_Client_Men", "Cameo_Sample_Client_Child"}(iBodyType)
            LoadMeasurementChart()
            Application.DoEvents()
            Boxes.Clear()
            Answer = 0
            ReminderAnswer = Nothing
        End Sub

        ''' <summary>The welcome screen's Fit Garments button: the sloper screen of the chart's body type.</summary>
        Friend Function OpenSloperScreen(ByVal iBodyType As Integer) As Form
            Home(iBodyType)
            My.MyProject.Forms.frmWelcome.btnFitGarments.PerformClick()
            Application.DoEvents()
            Select Case iBodyType
                Case 1 : Return My.MyProject.Forms.frmMSlopers
                Case 2 : Return My.MyProject.Forms.frmCSlopers
                Case Else : Return My.MyProject.Forms.frmWSlopers
            End Select
        End Function

        ''' <summary>A click on a style in the screen's style list.</summary>
        Friend Sub PickStyle(ByVal sStyle As String)
            Dim lst = lstMainStyles
            lst.SelectedIndex = Array.IndexOf(GetSloperStyles(udtGlobal.BodyType), sStyle)
            SloperStyleClick(lst)
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Saves the women's sample chart under another name with other chest, waist, hip and bra
        ''' bust circumferences as the measurement screen's Save does behind the licence check
        ''' (SaveMeasurementChart), loads it and works out its measurements as a chart picked does.
        ''' </summary>
        Friend Sub SaveAndLoadChart(ByVal sName As String, ByVal dChest As Double, ByVal dWaist As Double, ByVal dHip As Double, ByVal dBraBust As Double)
            Home(eBodyType.Women)
            udtMeas.ChartName = sName
            udtMeas.ChestCir = dChest
            udtMeas.WaistCir = dWaist
            udtMeas.HipCir = dHip
            udtMeas.BraBustCir = dBraBust
            SaveMeasurementChart()
            LoadMeasurementChart()
            SetInitialMeasurements()
        End Sub

        ''' <summary>Deletes a chart SaveAndLoadChart made and loads the women's sample chart again.</summary>
        Friend Sub DropChart(ByVal sName As String)
            udtMeas.ChartName = sName
            DeleteMeasurementRecord()
            My.MyProject.Forms.frmMeasure.Dispose()
            Home(eBodyType.Women)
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

    <Xunit.CollectionDefinition("DrameTo", DisableParallelization:=True)>
    Public Class FitCollection
    End Class

End Namespace
