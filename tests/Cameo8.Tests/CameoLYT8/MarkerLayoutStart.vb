Namespace Global.CameoLYT8.Tests

    ''' <summary>
    ''' Sets Marker Layout up as its start does (My.MyApplication's Startup) from the install folder
    ''' that holds CameoLYT8.exe: no Cameo8.ini, so StartProgram leaves it in evaluation mode with
    ''' frmMain and the welcome screen. All Marker Layout tests run in one collection on one thread.
    ''' </summary>
    Friend Module MarkerLayoutStart
        Private bStarted As Boolean

        Friend Sub Start()
            If bStarted Then Exit Sub
            bStarted = True
            gsSystemPath = IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
            gsSettingsHelpHTML = gsSystemPath & "\Contents\HTML\SettingsHelp.html"
            gsHelpHTML = gsSystemPath & "\Contents\HTML\Help.html"
            udtGlobal.Program = "Cameo8"
            udtGlobal.ProgramTitle = "Cameo v8 Marker Layout"
            udtGlobal.ProgramShortName = "Cameo v8"
            udtGlobal.CameoModule = 10
            gbReleaseMode = True
            Global.CameoLYT8.Settings.GetDataSources()
            GetCurrentCulture()
            Global.CameoLYT8.Settings.LoadSettings()
            SetWordCharacterStyles()
            StartProgram()
            Application.DoEvents()
        End Sub

        ''' <summary>A marker drawing with one piece FRONT (a 4 x 2 rectangle) placed at (5, -5).</summary>
        Friend Function NewMarkerWithPiece() As CADEngine.NET.CADControl
            Dim cad As New CADEngine.NET.CADControl()
            cad.CreateControl()
            gActiveCAD = cad
            cad.AddLine(0, 0, 4, 0)
            cad.AddLine(4, 0, 4, -2)
            cad.AddLine(4, -2, 0, -2)
            cad.AddLine(0, -2, 0, 0)
            cad.SelectAll()
            cad.SymbolCreate("FRONT", 0, 0)
            cad.ClearDrawing()
            cad.SymbolPlace("FRONT", 5, -5)
            Return cad
        End Function

        ''' <summary>Clicks a button as the user does (its Click event), whether or not its form has focus.</summary>
        Friend Sub Click(ByVal btn As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btn, New Object() {EventArgs.Empty})
        End Sub

        ''' <summary>Answers the next modal frmDialog as the user would: its OK button, once it shows.</summary>
        Friend Sub ClickDialogButtonSoon()
            Dim t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   If My.Forms.frmDialog.Visible Then
                                       t.Stop()
                                       sDialogText = My.Forms.frmDialog.lblInfo.Text
                                       My.Forms.frmDialog.btn0.PerformClick()
                                   End If
                               End Sub
            t.Start()
        End Sub

        ''' <summary>The message of the last dialog ClickDialogButtonSoon answered.</summary>
        Friend sDialogText As String = ""

        ''' <summary>Clicks a tree node as the user does (the tree's NodeMouseClick).</summary>
        Friend Sub ClickNode(ByVal tv As TreeView, ByVal node As TreeNode)
            GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tv, New Object() {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
        End Sub

        ''' <summary>Once the modal form frm() gives is shown, does what the user does there (answer), once.</summary>
        Friend Sub AnswerModalSoon(ByVal frm As Func(Of Form), ByVal answer As Action(Of Form))
            Dim t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   Dim f As Form = frm()
                                   If f.Visible Then
                                       t.Stop()
                                       answer(f)
                                   End If
                               End Sub
            t.Start()
        End Sub

        ''' <summary>Empties the per-style lists a layout setup fills (pieces, sizes, clients).</summary>
        Friend Sub ClearSetupLists()
            ReDim gbPatternList(100, 100)
            ReDim giSizesQty(100, 100)
            ReDim giClientCount(100, 100)
            ReDim gsClientList(100, 100)
        End Sub

        Friend Function FirstSymbol(ByVal cad As CADEngine.NET.CADControl) As Long
            Dim lHandle As Long = -1
            Dim bFound As Boolean = cad.First(lHandle)
            Do While bFound
                If cad.GetKind(lHandle) = SYMBOLTEXT Then Return lHandle
                bFound = cad.Next(lHandle)
            Loop
            Return -1
        End Function
    End Module

End Namespace
