Imports System.IO
Imports DevExpress.LookAndFeel

Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"
    ''' <summary>
    ''' Both closing flags start False on every close attempt, so only this pass decides them.
    ''' Outside retail mode the close always goes ahead. In retail mode an empty or unchanged
    ''' drawing closes without prompting, and otherwise ExitProgram's outcome decides whether the
    ''' form stays open.
    ''' </summary>
    Private Sub frmPatterns_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            gbCancelExit = False
            gbProgramClosing = False
            ' The help form is disposed here only when gbShowHelp is set.
            If gbShowHelp Then frmHelp.Dispose()
            KillTempFiles()
            If Not gbRetailMode Then gbProgramClosing = True
            If gbRetailMode Then
                ' Or does not short-circuit in VB, so IsDrawingEmpty is called even when
                ' gbDrawingHasChanged is already False.
                If gActiveCAD.IsDrawingEmpty() Or Not gbDrawingHasChanged Then   'Let's check to see if we need to save the drawing
                    gbProgramClosing = True
                    UpdateSettings()
                Else
                    ExitProgram()                  'Prompt to save and exit program or cancel if necessary
                    ' Whatever ExitProgram leaves in gbCancelExit becomes e.Cancel. True keeps the
                    ' form open and skips the settings save below.
                    e.Cancel = gbCancelExit
                    If gbCancelExit = False Then
                        gbProgramClosing = True
                        UpdateSettings()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            ' Finally runs even when e.Cancel was set, so the executable launch and the toolbar
            ' layout save happen on a cancelled close too.
            If glCurrUserTool = 1092 Then
                ' And evaluates both tests. The executable starts only when it is not already
                ' running and exists in gsSystemPath.
                If Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then
                    System.Diagnostics.Process.Start(gsSystemPath & "\Cameo8.exe")
                End If
            End If
            ' This is the same file path that Load restores from, so the toolbar layout carries
            ' over between sessions.
            Dim sPDSToolbarLayoutFile As String = gsSystemPath & "\Contents\Toolbars\PDSToolbarLayout.xml"
            Me.PDSBarManager.SaveLayoutToXml(sPDSToolbarLayoutFile)
        End Try
    End Sub

    ''' <summary>
    ''' bIsLoading stays True for the whole setup so frmPatterns_Resize returns early instead of
    ''' redrawing a half-built form. It is cleared in Finally.
    ''' </summary>
    Private Sub frmPatterns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Dim sPDSToolbarLayoutFile As String = gsSystemPath & "\Contents\Toolbars\PDSToolbarLayout.xml"
            If File.Exists(sPDSToolbarLayoutFile) Then
                Me.PDSBarManager.RestoreLayoutFromXml(sPDSToolbarLayoutFile)
            End If
            ' On a small display the form shrinks to 100 less than the display size. For example,
            ' a width of 1024 gives a form width of 924, while 1200 or more leaves the width
            ' unchanged.
            If udtDisplay.Width < 1200 Then
                Me.Width = udtDisplay.Width - 100
            End If
            If udtDisplay.Height < 825 Then
                Me.Height = udtDisplay.Height - 100
            End If
            LoadPatternsControlArrays()
            If udtGlobal.ShowSuperTips Then LoadSuperToolTips()
            LoadStatusBar()
            ' iUnits 1 means centimetres and any other value shows inches, matching the toggle in
            ' Units_Click.
            Select Case udtGlobal.iUnits
                Case 1
                    btnUnits.Caption = "Units: CM"
                Case Else
                    btnUnits.Caption = "Units: IN"
            End Select
            ' These calls push the current Obj layer, colour, style and width into the active CAD
            ' control; width is passed as Obj.Width + 1.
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
                Case True
                    Me.btnPrintMarks.Caption = "Print Registration Marks - ON"
                Case Else
                    Me.btnPrintMarks.Caption = "Print Registration Marks - OFF"
            End Select
            ' Outside retail mode the sample pattern is loaded when present. Retail mode opens a
            ' style only when one of the OpenPDS flags asks for it, and otherwise starts with
            ' "Drawing 1".
            If Not gbRetailMode Then
                Dim sSampleFile As String = gsSystemPath & "\Examples\Cameo_Demo_Bodice.pat"
                If File.Exists(sSampleFile) Then
                    bReturnVal = CAD1.LoadLAS(sSampleFile)
                    CAD1.ZoomAllTool()
                    gsDrawingName = GetFileNameWithoutExtension(sSampleFile)
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                Else
                    gsDrawingName = "Drawing 1"
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                End If
            Else
                If udtGlobal.OpenPDS Or udtGlobal.OpenPDSFromWelcome Then
                    OpenStyle()
                Else
                    gsDrawingName = "Drawing 1"
                    sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                End If
            End If
            Me.PDSBarManager.ShowScreenTipsInMenus = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            ' Because this runs in Finally, bIsLoading is reset even after an exception, so resize
            ' handling always resumes.
            Me.Focus()
            Me.lblCmd.Text = String.Empty
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' The style list gets a placeholder line of underscores at index 0, then the descriptions of
    ''' seven line-type codes. The line-category list gets eight names. The combos are then set from
    ''' the current Obj values. ricboLineType is not cleared first, so each call appends the eight
    ''' names again.
    ''' </summary>
    Private Sub LoadStatusBar()
        Try
            Me.ricboStyle.Items.Clear()
            Me.ricboStyle.Items.Add("_____________________________")
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(18))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(38))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(41))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(44))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(47))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(37))
            Me.ricboStyle.Items.Add(gActiveCAD.GetLineTypeDescription(26))
            Me.ricboLineType.Items.Add("Sew Lines")
            Me.ricboLineType.Items.Add("Cut Lines")
            Me.ricboLineType.Items.Add("Internal Lines")
            Me.ricboLineType.Items.Add("Cut Outs")
            Me.ricboLineType.Items.Add("Dart Legs")
            Me.ricboLineType.Items.Add("Grainlines")
            Me.ricboLineType.Items.Add("Mirror Lines")
            Me.ricboLineType.Items.Add("Foldlines")
            Me.sbColorEdit.EditValue = Obj.Color
            Me.sbcboWidth.EditValue = Obj.Width
            ' GetLineStyle's result is used as an index into ricboStyle.Items. Index 0 is the
            ' underscore placeholder added above.
            Me.sbcboStyle.EditValue = ricboStyle.Items.Item(GetLineStyle())
            Me.sbcboType.EditValue = GetLineType(Obj.Type)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' sPath is built from the undo level current at entry, before giUndoLevel is reset to 0 below.
    ''' For example, level 3 gives gsUndoPath &amp; "3.pat".
    ''' </summary>
    Private Sub OpenStyle()
        Dim sPath As String
        sPath = gsUndoPath & giUndoLevel & ".pat"
        Try
            ' From the welcome screen OpenStyleName is used as the full file name. Otherwise it is
            ' joined with LastCADSavePath and given a ".pat" extension.
            If udtGlobal.OpenPDSFromWelcome Then
                sFileName = udtGlobal.OpenStyleName
            Else
                sFileName = udtFilePaths.LastCADSavePath & udtGlobal.OpenStyleName & ".pat"
            End If
            If File.Exists(sFileName) Then
                bReturnVal = CAD1.LoadLAS(sFileName)
                bReturnVal = CAD1.DeSelectAll()
                ' This writes a copy of the just-loaded, deselected drawing to the undo file at
                ' sPath.
                bReturnVal = gActiveCAD.SaveLAS(sPath)
                udtFilePaths.LastCADOpenPath = GetDirectoryName(sFileName)
                udtFilePaths.CurrPath = udtFilePaths.LastCADOpenPath & "\"
                ' The extension is stored lower-cased and appended to the bare file name to form
                ' gsDrawingName.
                udtGlobal.FileExt = GetFileExtension(sFileName).ToLower
                gsDrawingName = GetFileNameWithoutExtension(sFileName) & udtGlobal.FileExt
                sbDrawingName.Caption = "Drawing Name: " & gsDrawingName
                CAD1.DelayZoomAllTool(100)
                ' Both open flags are cleared on success and on failure, so the request is handled
                ' once and not repeated.
                udtGlobal.OpenPDS = False
                udtGlobal.OpenPDSFromWelcome = False
                gbDrawingHasChanged = False
                giUndoLevel = 0
                glCurrUserTool = 0
                bReturnVal = gActiveCAD.DeSelectAll()
                gActiveCAD.ZoomAllTool()
                KillTempFiles()
                UpdateSettings()
                AutoSavePDS()
            Else
                udtGlobal.OpenPDS = False
                udtGlobal.OpenPDSFromWelcome = False
                gbDrawingHasChanged = False
                UpdateSettings()
                ' For a missing file the flags and change state are still reset and settings saved
                ' before the message appears; the drawing is left unchanged.
                sMsg = sFileName & " could not be found."
                CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resize is ignored while loading. Normal and maximized states redraw the CAD control.
    ''' Minimizing disposes the calculator, help, text editor and open forms, plus the one docker
    ''' form chosen by the current tool code.
    ''' </summary>
    Private Sub frmPatterns_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If bIsLoading Then Exit Sub
        Select Case Me.WindowState
            Case FormWindowState.Normal
                CAD1.RedrawTool()
            Case FormWindowState.Maximized
                CAD1.RedrawTool()
            Case FormWindowState.Minimized
                If frmCalc.Created Then frmCalc.Dispose()
                Select Case glCurrUserTool
                    ' These tool codes use frmDockerOB, the next list uses frmDockerMS, and every
                    ' other code uses frmDocker.
                    Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4004
                        If frmDockerOB.Created Then frmDockerOB.Dispose()
                    Case 2050, 2130, 2136, 2138, 2260
                        If frmDockerMS.Created Then frmDockerMS.Dispose()
                    Case Else
                        If frmDocker.Created Then frmDocker.Dispose()
                End Select
                If frmHelp.Created Then frmHelp.Dispose()
                If frmTextEditor.Created Then frmTextEditor.Dispose()
                If frmOpen.Created Then frmOpen.Dispose()
        End Select
    End Sub

#End Region

#Region "Button Click"

    Private Sub CalculatorMenu_Click(sender As Object, e As EventArgs) Handles btnCalculator.ItemClick
        ' The tool code is set before TrackUndo is called.
        glCurrUserTool = 2030 : TrackUndo()
    End Sub

    ''' <summary>
    ''' The toggle tests only for 0. Zero switches to centimetres with factor 2.54 and rounding 1;
    ''' any other value, not just 1, switches to inches with factor 1 and rounding 3.
    ''' </summary>
    Private Sub Units_Click(sender As Object, e As EventArgs) Handles btnUnits.ItemClick
        If udtGlobal.iUnits = 0 Then
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
            btnUnits.Caption = "Units: CM"
        Else
            udtGlobal.iUnits = 0
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
            btnUnits.Caption = "Units: IN"
        End If
    End Sub

#End Region

End Class
