Namespace Global.RalvaNor.Tests

    ''' <summary>
    ''' Sets Line for Line up as its start does (My.MyApplication's Startup), from the install folder
    ''' that holds RalvaNor.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode and
    ''' shows frmMain with the welcome screen. Every p008 test runs in this one collection, on one
    ''' thread, because the program's forms and globals are shared.
    ''' </summary>
    Friend Module LflStart
        Private bStarted As Boolean

        Friend Sub Start()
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

    <Xunit.CollectionDefinition("p008", DisableParallelization:=True)>
    Public Class LflCollection
    End Class

End Namespace
