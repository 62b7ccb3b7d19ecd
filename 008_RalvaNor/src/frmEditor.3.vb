' Sets up the drawing editor form when it loads, decides how it closes, and opens a style's front
' and back drawings into the CAD control. Load applies the skin and the saved toolbar layout, fits
' the form to the display and fills the line-style combo. It then pushes the current object's
' drawing settings to the engine and loads either the demo drawing or, in retail mode, the
' requested style through OpenStyle. Closing and OpenStyle share global flags (gbProgramClosing,
' gbCancelExit, gbDrawingHasChanged, giUndoLevel) that decide whether the process ends and how
' undo restarts.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Partial Friend Class frmEditor
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stays True until the Finally block clears it, even when a later step throws.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Dim LayoutFileName As String = gsSystemPath & "\Contents\Toolbars\TDRToolbarLayout.xml"
            ' Without a saved layout file the toolbars keep their designer arrangement.
            If Not (File.Exists(LayoutFileName)) Then
            Else
                LFLBarManager.RestoreLayoutFromXml(LayoutFileName)
            End If

            ' Only small displays shrink the form, e.g. a display 1024 wide gives a form 924 wide,
            ' while wider displays keep the designed size.
            If udtDisplay.Width < 1200 Then
                Me.Width = udtDisplay.Width - 100
            End If
            If udtDisplay.Height < 825 Then
                Me.Height = udtDisplay.Height - 100
            End If

            LoadEditorControlArrays()
            If (udtGlobal.ShowSuperTips) Then LoadSuperToolTips()

            ricboStyle.Items.Clear()
            ' The placeholder entry sits at index 0, so entries 1 to 7 line up with the non-zero
            ' engine line types in LineStyleArray below.
            ricboStyle.Items.Add("_____________________________")
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(18))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(38))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(41))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(44))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(47))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(37))
            ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(26))
            ' The engine line type of each combo entry, by index (the style combo handler and the docker read it).
            LineStyleArray = New Integer() {0, 18, 38, 41, 44, 47, 37, 26, 0}

            sbColorEdit.EditValue = Obj.Color
            sbcboWidth.EditValue = Obj.Width
            ' GetLineStyle's result is used as a combo index, so this must follow the item list
            ' being filled.
            sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle)
            ' Unit values other than 0 or 1 leave the button caption as designed.
            Select Case udtGlobal.iUnits
                Case 0
                    btnUnits.Caption = "Units: IN"
                Case 1
                    btnUnits.Caption = "Units: CM"
                Case Else
            End Select

            ' The engine gets the width one higher than the stored value, e.g. a stored width of 2
            ' is sent as 3.
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            gActiveCAD.SetLineType(-1, Obj.Style)
            gActiveCAD.ShowScrollBars(True)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.InterceptCommand(True)

            gActiveCAD.DelayZoomAllTool(100)
            Select Case udtPrint.PrintMarks
                Case False
                    btnPrintMarks.Caption = "Print Registration Marks - OFF"
                Case True
                    btnPrintMarks.Caption = "Print Registration Marks - ON"
            End Select


            ' Outside retail mode the demo skirt drawing opens when present, otherwise a blank
            ' drawing is named "Drawing 1".
            If (gbRetailMode = False) Then
                Dim FileName As String = gsSystemPath & "\TechDrawings\Women\Demo_Skirt.tdr"
                If (File.Exists(FileName)) Then
                    bReturnVal = CAD1.LoadLAS(FileName)
                    CAD1.ZoomAllTool()
                    gsDrawingName = GetFileNameWithoutExtension(FileName)
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                Else
                    gsDrawingName = "Drawing 1"
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                End If
            ElseIf gbRetailMode = True Then
                ' A style opens only when one of the three open requests is set.
                If (udtGlobal.OpenPDS Or udtGlobal.OpenTDRFront Or udtGlobal.OpenTDRBack) Then
                    OpenStyle()
                Else
                    gsDrawingName = "Drawing 1"
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                End If
            End If

            LFLBarManager.ShowScreenTipsInMenus = False
        Catch ex As Exception
            ' The error is logged without a dialog, and any steps after the failing one are
            ' skipped.
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs on success or failure, so the loading flag is always cleared.
            Me.Focus()
            lblCmd.Text = ""
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Both flags start cleared, and only the branches below set gbProgramClosing, which
            ' lets the Finally block end the program.
            gbCancelExit = False
            gbProgramClosing = False
            If gbShowHelp Then
                frmHelp.Dispose()
            End If
            Call KillTempFiles()
            ' Outside retail mode the program always ends on close, without saving settings here.
            If Not gbRetailMode Then gbProgramClosing = True

            If gbRetailMode Then
                ' An empty or unchanged drawing closes without going through ExitProgram.
                If gActiveCAD.IsDrawingEmpty Or Not gbDrawingHasChanged Then
                    gbProgramClosing = True
                    UpdateSettings()
                Else
                    ExitProgram()
                    ' ExitProgram sets gbCancelExit; when it is True the form stays open and
                    ' nothing is saved.
                    e.Cancel = gbCancelExit
                    If gbCancelExit = False Then
                        gbProgramClosing = True
                        UpdateSettings()
                        Dim LayoutFileName As String = gsSystemPath & "\Contents\Toolbars\TDRToolbarLayout.xml"
                        ' The toolbar layout is saved only on this path, where a changed drawing
                        ' was closed and the exit was not cancelled.
                        LFLBarManager.SaveLayoutToXml(LayoutFileName)
                    End If
                End If
            End If
        Catch ex As Exception
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' When the current tool is 1092, Cameo8.exe is started from the system folder if it
            ' exists and is not already running.
            If glCurrUserTool = 1092 Then
                If Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then Process.Start(gsSystemPath & "\Cameo8.exe")
            End If
            ' End stops the whole application, not just this form.
            If Not gbCancelExit And gbProgramClosing Then End
        End Try
    End Sub

    Private Sub OpenStyle()
        Dim sMergeFile As String
        ' The temp file name uses the undo level before it is reset to 0 below.
        Dim TempFile As String = gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".pat"
        ' The drawing name is appended directly to the save path, so that path must already end
        ' with a separator.
        Dim sFileNameFRONT As String = udtFilePaths.LastCADSavePath & udtGlobal.OpenTDRName & "_FRONT.tdr"
        Dim sFileNameBACK As String = udtFilePaths.LastCADSavePath & udtGlobal.OpenTDRName & "_BACK.tdr"
        Try
            If udtGlobal.OpenPDS = True Then
                If File.Exists(sFileNameFRONT) Then
                    bReturnVal = CAD1.LoadLAS(sFileNameFRONT)
                End If
                If (File.Exists(sFileNameBACK)) Then
                    ' When the front drawing loaded, the back is placed one unit right of the
                    ' zoomed extent's maximum X and level with its minimum Y; otherwise dpP0 keeps
                    ' its earlier value.
                    If Not gActiveCAD.IsDrawingEmpty() Then
                        bReturnVal = gActiveCAD.SelectAll()
                        gActiveCAD.ZoomSelectedTool()
                        Call GetCurrentZoomBP(MinZoom, MaxZoom)

                        MaxZoom.X = MaxZoom.X + 1
                        dpP0.X = MaxZoom.X
                        dpP0.Y = MinZoom.Y
                    End If
                    sMergeFile = sFileNameBACK
                    gActiveCAD.MergeDXFWithPoint(sMergeFile, dpP0.X, dpP0.Y)
                End If
            ElseIf udtGlobal.OpenTDRFront = True Then
                If File.Exists(sFileNameFRONT) Then
                    bReturnVal = CAD1.LoadLAS(sFileNameFRONT)
                End If
            ElseIf udtGlobal.OpenTDRBack = True Then
                If File.Exists(sFileNameBACK) Then
                    bReturnVal = CAD1.LoadLAS(sFileNameBACK)
                End If
            End If
            ' Exploding and purging flattens symbols and drops unused definitions and erased
            ' entities before the first undo snapshot is saved.
            If Not gActiveCAD.IsDrawingEmpty() Then
                bReturnVal = gActiveCAD.SelectAll()
                gActiveCAD.ExplodeTool()
                bReturnVal = gActiveCAD.DeSelectAll()
                gActiveCAD.UnloadUnusedSymbolDefinitions()
                gActiveCAD.PurgeErased()
            End If
            ' Saved even when no file was found and the drawing is empty.
            bReturnVal = gActiveCAD.SaveLAS(TempFile)

            udtFilePaths.LastCADOpenPath = udtFilePaths.LastCADSavePath
            gsDrawingName = udtGlobal.OpenTDRName & ".tdr"
            sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
            CAD1.DelayZoomAllTool(100)
            ' The open requests are cleared so a later load does not reopen the style.
            udtGlobal.OpenPDS = False
            udtGlobal.OpenTDRFront = False
            udtGlobal.OpenTDRBack = False
            gbDrawingHasChanged = False
            giUndoLevel = 0
            glCurrUserTool = 0
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            Call KillTempFiles()
            UpdateTDRSettings()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Class
