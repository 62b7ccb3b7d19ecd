Namespace Global.Cameo8.HomeTests

    ''' <summary>
    ''' Sets Cameo8 up as its start does (My.MyApplication's Startup) from the install folder that
    ''' holds Cameo8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode and opens the
    ''' evaluation notice (frmLicense1); its Continue button leads to the welcome screen. All Cameo8
    ''' tests run in one collection, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module Cameo8Start
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmWelcome).Assembly.CodeBase).LocalPath)
            With udtGlobal
                .LastUpdate = "March 05, 2025"
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Apparel Software System"
                .ProgramShortName = "Cameo v8"
                .CameoModule = CAMEO_MODULE.PRODUCTION_ASSIGNMENT
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>Opens a screen as the welcome screen's buttons do (gsFormFlag, ShowForm).</summary>
        Friend Sub OpenForm(ByVal sFlag As String)
            Start()
            gsFormFlag = sFlag
            ShowForm()
            Application.DoEvents()
        End Sub

        ''' <summary>Clicks a control that has no PerformClick (an editor such as CheckEdit), as the mouse does.</summary>
        Friend Sub Click(ByVal ctl As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
        End Sub

        ''' <summary>
        ''' Runs an action that may show the program's message box (CustomBox/frmDialog, modal): each box
        ''' that comes up is answered with the button whose Tag is iButton (the value CustomBox returns) and its text returned.
        ''' </summary>
        Friend Function Answering(ByVal iButton As Integer, ByVal action As Action) As List(Of String)
            Dim said As New List(Of String)
            Dim tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         Dim dlg = TryCast(f, frmDialog)
                                         If dlg IsNot Nothing AndAlso dlg.Visible AndAlso dlg.Modal Then
                                             said.Add(dlg.lblInfo.Text)
                                             Dim btns() As Button = {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}
                                             btns.First(Function(b) b.Visible AndAlso CInt(b.Tag) = iButton).PerformClick()
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            Try
                action()
                Application.DoEvents()
            Finally
                tmr.Stop()
                tmr.Dispose()
            End Try
            Return said
        End Function
    End Module

    <Xunit.CollectionDefinition("Cameo8", DisableParallelization:=True)>
    Public Class Cameo8Collection
    End Class

End Namespace
