Namespace Global.RalvaNor.Tests

    ''' <summary>
    ''' Sets Line for Line up as its start does (My.MyApplication's Startup), from the install folder
    ''' that holds RalvaNor.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode and
    ''' shows frmMain with the welcome screen. Every Line for Line test runs in this one collection, on one
    ''' thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module LflStart
        Private bStarted As Boolean
        Private uiControl As Control

        ''' <summary>
        ''' Runs work on the one thread that owns the program's forms (Windows Forms under Mono must
        ''' not touch its windows from the test runner's changing threads), starting the program
        ''' there first; an exception in work is thrown here.
        ''' </summary>
        Friend Sub Ui(work As Action)
            If uiControl Is Nothing Then
                Dim ready As New Threading.ManualResetEvent(False)
                Dim t As New Threading.Thread(
                    Sub()
                        uiControl = New Control()
                        Dim h As IntPtr = uiControl.Handle
                        ready.Set()
                        Application.Run()
                    End Sub)
                t.SetApartmentState(Threading.ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
            Dim err As Exception = Nothing
            uiControl.Invoke(New MethodInvoker(
                Sub()
                    Try
                        Start()
                        work()
                    Catch ex As Exception
                        err = ex
                    End Try
                End Sub))
            If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
        End Sub

        Private Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            ' The test runner may shadow-copy the assembly: its CodeBase names the install folder.
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsUndoPath = gsSystemPath & "\Contents\Undo\TempUndo"
            gsBackUpPath = gsSystemPath & "\TechDrawings\BackUp\"
            With udtGlobal
                .Program = "Cameo8"
                .ProgramTitle = "Cameo v8 Line for Line"
                .ProgramShortName = "Cameo v8"
                .CameoModule = ProdModule.LFL
            End With
            gbReleaseMode = True
            GetDataSources()
            GetCurrentCulture()
            LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>The program's default form instances (its My.Forms).</summary>
        Friend ReadOnly Property Forms As Global.RalvaNor.My.MyProject.MyForms
            Get
                Return Global.RalvaNor.My.MyProject.Forms
            End Get
        End Property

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

    <Xunit.CollectionDefinition("RalvaNor", DisableParallelization:=True)>
    Public Class LflCollection
    End Class

End Namespace
