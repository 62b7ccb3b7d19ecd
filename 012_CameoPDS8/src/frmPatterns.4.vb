' Handles the toolbar and menu clicks on the patterns form. Most buttons follow one pattern: they
' store a numeric command code in the shared glCurrUserTool and then call TrackUndo, so the form
' holds little logic of its own. The other handlers change shared state directly. They toggle
' global flags for print marks, touch mode, trace mode and super tips, and keep captions or bar
' visibility in step with them. They also move the docker windows, build up command-line text from
' the on-screen number keys, and decide whether to save before returning to the Home screen. The
' number keys share the label lblCmd and the flags bCmdLineCleared and bDirectDistanceEntry.
Imports DevExpress.XtraPrinting
Imports System.Drawing.Point
Imports CADEngineCameo
Imports CADEngineCameo.File
Imports CADEngineCameo.Objects
Imports CADEngineCameo.Objects.SymbolDefinitions
Imports CADEngineCameo.Objects.SymbolReferences
Imports CADEngineCameo.FileOpenSaveProgress
Imports CADEngineCameo.Commands
Imports PLUSManaged
Imports DevExpress.XtraBars

Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"
    ''' <summary>
    ''' Scratch copy of lblCmd.Text, taken in ProcessNumberKeys just before a key character is
    ''' appended; no other code in this form reads it.
    ''' </summary>
    Dim w As String

#End Region

#Region "Module Buttons"
    ''' <summary>
    ''' Each module button stores its command code in glCurrUserTool first and only then calls
    ''' TrackUndo, so the call runs with the new code already in place; the same two steps recur in
    ''' every plain button handler below.
    ''' </summary>
    Private Sub btnRounding_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRN.ItemClick
        glCurrUserTool = 2195
        TrackUndo()
    End Sub
    Private Sub btnMitre_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMT.ItemClick
        glCurrUserTool = 2137
        TrackUndo()
    End Sub
    Private Sub btnSeams_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeams.ItemClick
        glCurrUserTool = 2219
        TrackUndo()
    End Sub
    Private Sub btnAlignH_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAH.ItemClick
        glCurrUserTool = 2002
        TrackUndo()
    End Sub
    Private Sub btnAlignV_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAV.ItemClick
        glCurrUserTool = 2003
        TrackUndo()
    End Sub
    Private Sub btnUnalign_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnalign.ItemClick
        glCurrUserTool = 2260
        TrackUndo()
    End Sub
    Private Sub btnMeasureXY_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMeasureXY.ItemClick
        glCurrUserTool = 2138
        TrackUndo()
    End Sub
    Private Sub btnReverseSelect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReverseSelect.ItemClick
        glCurrUserTool = 1066
        TrackUndo()
    End Sub
    Private Sub btnUngroupOverride_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUngroupOverride.ItemClick
        glCurrUserTool = 1075
        TrackUndo()
    End Sub
    Private Sub btnSaveSymbol_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaveSymbol.ItemClick
        glCurrUserTool = 2228
        TrackUndo()
    End Sub
    Private Sub btnSelectSymbols_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectSymbols.ItemClick
        glCurrUserTool = 1067
        TrackUndo()
    End Sub
    Private Sub btnRefLines_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefLines.ItemClick
        glCurrUserTool = 2193
        TrackUndo()
    End Sub
    Private Sub btnObjectManager_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnObjectManager.ItemClick
        glCurrUserTool = 2162
        TrackUndo()
    End Sub
    Private Sub btnSizes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSizes.ItemClick
        glCurrUserTool = 1073
        TrackUndo()
    End Sub
#End Region

#Region "Grid Menu"
    ''' <summary>
    ''' The grid menu handlers take plain EventArgs rather than ItemClickEventArgs but follow the
    ''' same code-then-TrackUndo sequence.
    ''' </summary>
    Private Sub SetGridMenu_Click(sender As Object, e As System.EventArgs) Handles btnSetGrid.ItemClick
        glCurrUserTool = 1063
        TrackUndo()
    End Sub
    Private Sub ViewGridMenu_Click(sender As Object, e As System.EventArgs) Handles btnViewGrid.ItemClick
        glCurrUserTool = 1076
        TrackUndo()
    End Sub
    Private Sub DeleteGridMenu_Click(sender As Object, e As System.EventArgs) Handles btnDeleteGrid.ItemClick
        glCurrUserTool = 1077
        TrackUndo()
    End Sub
#End Region

#Region "Erase and View"
    Private Sub btnErase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnErase.ItemClick
        glCurrUserTool = 2070
        TrackUndo()
    End Sub
    Private Sub btnViewer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewer.ItemClick
        glCurrUserTool = 1055
        TrackUndo()
    End Sub
#End Region

#Region "Exit and Print"
    ''' <summary>
    ''' The bar layout is written to the XML file before the exit code is set, so the current
    ''' toolbar arrangement is stored ahead of the exit command.
    ''' </summary>
    Private Sub ExitMenu_Click(sender As Object, e As System.EventArgs) Handles btnExit.ItemClick
        'save toolbar layout
        Dim TBfilepath As String = gsSystemPath & "\Contents\Toolbars\PDSToolbarLayout.xml"
        PDSBarManager.SaveLayoutToXml(TBfilepath)

        'call Exit command
        glCurrUserTool = 2090
        TrackUndo()
    End Sub
    Private Sub btnPrintMarks_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintMarks.ItemClick
        ' The flag is flipped first, then the If picks caption and message from the new value: a
        ' click while OFF yields the ON caption and the ON message.
        udtPrint.PrintMarks = Not udtPrint.PrintMarks

        If udtPrint.PrintMarks Then
            btnPrintMarks.Caption = "Print Registration Marks - ON"
            sMsg = "Printing registration marks has been turned on"
            CustomBox(sMsg, 1)
        Else
            btnPrintMarks.Caption = "Print Registration Marks - OFF"
            sMsg = "Printing registration marks has been turned off"
            CustomBox(sMsg, 1)
        End If
    End Sub
#End Region

#Region "Reset Dockers"
    Private Sub btnResetDocker_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetDocker.ItemClick
        'reset docker locations
        Dim pt As New System.Drawing.Point
        ' All three saved positions and all five docker forms get the same point (400, 400), so
        ' the dockers sit stacked on top of each other until moved. Only the docker, tape-measure
        ' and text positions are kept in udtFormSettings; frmDockerMS and frmDockerOB are moved on
        ' screen only.
        pt.X = 400
        pt.Y = 400
        udtFormSettings.formDockerPt.X = pt.X
        udtFormSettings.formDockerPt.Y = pt.Y
        udtFormSettings.formTapeMeasPt.X = pt.X
        udtFormSettings.formTapeMeasPt.Y = pt.Y
        udtFormSettings.formTextPt.X = pt.X
        udtFormSettings.formTextPt.Y = pt.Y

        'update dockers on the screen
        frmDocker.Location = pt
        frmTextEditor.Location = pt
        frmTapeMeas.Location = pt
        frmDockerMS.Location = pt
        frmDockerOB.Location = pt

        ' Runs last, after both the stored points and the live form locations have been changed.
        Settings.UpdatePDSSettings()
    End Sub
#End Region

#Region "Symbol Fix Shoe Tools"
    'Drawing symbol tools
    Private Sub btnFillSymbol_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFillSymbol.ItemClick
        glCurrUserTool = 1062
        TrackUndo()
    End Sub
    Private Sub btnEraseInvalid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEraseInvalid.ItemClick
        glCurrUserTool = 1071
        TrackUndo()
    End Sub
#End Region

#Region "Spacer 1"
    'provides access code to turn on all features
    Private Sub sbSpacer1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles sbSpacer1.ItemClick
        ' When gbReleaseMode is set, the user must type the numeric access code. A blank or
        ' non-numeric entry fails TryParse and a wrong number fails the comparison; both exit with
        ' every flag unchanged. Outside release mode no prompt appears.
        If gbReleaseMode Then
            'provide password access
            Dim password As Integer
            If Not Integer.TryParse(InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle), password) Then
                Exit Sub
            End If
            If password <> 1961 Then
                Exit Sub
            End If
        End If

        'override access codes and display all functions
        gbShowAllFiles = True
        ' Clearing gbReleaseMode means any later click skips the prompt entirely.
        gbReleaseMode = False
        gbRetailMode = True

        'display module menu and sub menu buttons
        udtModules.PDS = True
    End Sub
#End Region

#Region "Scaling"
    Private Sub btnCalcScale_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnCalcScale.ItemClick
        'shoe scale
        glCurrUserTool = 1072
        TrackUndo()
    End Sub
    Private Sub btnMatch_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMatch.ItemClick
        glCurrUserTool = 2134
        TrackUndo()
    End Sub
#End Region

#Region "Select Multiple and Pan Tool"
    Private Sub btnSelect_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnSelectMulti.CheckedChanged
        'this toggles on/off the ability to add to a selection
        Dim bAdd As Boolean = btnSelectMulti.Checked
        ' The checked state is passed straight through, so the engine's add-to-selection mode
        ' mirrors the toggle on every change.
        gActiveCAD.SetAddToSelection(bAdd)
    End Sub
    ''' <summary>
    ''' Switches canvas navigation to panning; glCurrUserTool is left untouched, unlike the command
    ''' buttons.
    ''' </summary>
    Private Sub btnPan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPan.ItemClick
        'change the navigation tool to the pan tool
        gActiveCAD.AutoPanTool()
    End Sub
#End Region

#Region "Copy Length"
    Private Sub btnCopyLength_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCopyLength.ItemClick
        'displayed length in text box of Basic toolbar
        txtCopyLength.Caption = "Length:"
        ' Each click refreshes the caption and value from gdPasteLength; nothing is written back
        ' to it from the text box here.
        txtCopyLength.EditValue = gdPasteLength.ToString
    End Sub
#End Region

#Region "Numbers"
    'each key entry updates sKey
    'lblCmd will be updated with each key entered
    'bDirectDistanceEntry is used whenever modifying a distance is allowed.
    'It determines if the value last entered is a new value or a modification of the previous value.

    Private Sub btn1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn1.ItemClick
        ' The handlers set the shared sKey and pass it in; inside ProcessNumberKeys, the parameter
        ' of the same name hides the shared one.
        sKey = "1"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn2.ItemClick
        sKey = "2"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn3.ItemClick
        sKey = "3"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn4.ItemClick
        sKey = "4"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn5.ItemClick
        sKey = "5"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn6.ItemClick
        sKey = "6"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn7.ItemClick
        sKey = "7"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn8.ItemClick
        sKey = "8"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn9.ItemClick
        sKey = "9"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btn0_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn0.ItemClick
        sKey = "0"
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btnDec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDec.ItemClick
        sKey = "."
        ProcessNumberKeys(sKey)
    End Sub
    Private Sub btnComma_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnComma.ItemClick
        sKey = ","
        ProcessNumberKeys(sKey)
    End Sub
    ''' <summary>
    ''' Appends one key to the command line and marks every key as direct distance entry. If
    ''' bCmdLineCleared is set, the old text is discarded and the flag reset, so only the first key
    ''' after a clear starts a fresh entry. With the flag set and lblCmd showing "Angle", pressing 5
    ''' gives "5". With the flag clear and lblCmd showing "12", pressing 5 gives "125".
    ''' </summary>
    Private Sub ProcessNumberKeys(ByVal sKey As String)
        bDirectDistanceEntry = True
        If bCmdLineCleared = True Then
            lblCmd.Text = String.Empty
            bCmdLineCleared = False
        End If

        'save current value of label before updating it
        w = lblCmd.Text

        lblCmd.Text = w & sKey
    End Sub
#End Region

#Region "Touch Mode"
    Private Sub btnTS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTS.ItemClick
        ' Both bars follow the one flag, so the number pad and the touch-mode bar always appear
        ' and disappear together.
        udtGlobal.TouchMode = Not udtGlobal.TouchMode
        barNumbers.Visible = udtGlobal.TouchMode
        barTouchMode.Visible = udtGlobal.TouchMode
    End Sub
#End Region

#Region "Trace Mode"
    Private Sub chkTR_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles chkTR.CheckedChanged
        'disable trace mode when no raster image is present
        Dim bReturn As Boolean

        ' Only switching on is checked; switching off goes straight to the common path below.
        If chkTR.Checked Then
            'trace mode is on - are there any RASTER files to trace?
            bReturn = gActiveCAD.GetLayerHasData(89)
            If Not bReturn Then
                'there is no RASTER image to trace - disallow trace mode
                sMsg = "Please open a raster image (PNG, BMP, or JPG) to trace."
                CustomBox(sMsg, 1)

                ' The flag, checkbox and caption are reset together, and the handler exits before
                ' glCurrUserTool or TrackUndo is touched, so no trace command is issued.
                gbTraceMode = False
                chkTR.Checked = gbTraceMode
                chkTR.Caption = "Trace Mode - OFF"
                Exit Sub
            End If
        End If

        ' From here the flag follows the checkbox, and the same code is issued for both on and
        ' off; only the caption tells them apart.
        gbTraceMode = chkTR.Checked
        glCurrUserTool = 2244

        Select Case gbTraceMode
            Case True
                chkTR.Caption = "Trace Mode - ON"
            Case False
                chkTR.Caption = "Trace Mode - OFF"
        End Select

        TrackUndo()
    End Sub
#End Region

#Region "Super Tips"
    Private Sub toolTipController1_BeforeShow(sender As Object, e As DevExpress.Utils.ToolTipControllerShowEventArgs) Handles ToolTipController1.BeforeShow
    End Sub
    Private Sub btnSuperTips_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSuperTips.ItemClick
        'toggle supertips on and off
        udtGlobal.ShowSuperTips = Not udtGlobal.ShowSuperTips

        ' Tooltips are only built when switching on; switching off just clears the flag in this
        ' handler.
        If udtGlobal.ShowSuperTips = True Then
            'create the super tool tip
            LoadSuperToolTips()
        End If
    End Sub
#End Region

#Region "Mode Tools"
    Private Sub btnSysMgr_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSysMgr.ItemClick
        glCurrUserTool = 1092
        TrackUndo()
    End Sub
#End Region

#Region "Home"
    ''' <summary>
    ''' Leaves for the Home screen at once when the drawing is empty or unchanged; VB's Or evaluates
    ''' both IsDrawingEmpty and the flag. Otherwise the user is asked whether to save first. In
    ''' every leaving path this form is disposed before frmWelcome is made an MDI child of frmMain,
    ''' maximized and shown.
    ''' </summary>
    Private Sub btnHome_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHome.ItemClick
        'before leaving the drawing, do you want to save the drawing?
        If gActiveCAD.IsDrawingEmpty() = True Or gbDrawingHasChanged = False Then
            'drawing is unchanged
            'close the active form
            Me.Dispose()

            'go back to the Home screen where the user can choose a module
            frmWelcome.MdiParent = frmMain
            frmWelcome.WindowState = FormWindowState.Maximized
            frmWelcome.Show()
        Else
            'drawing is changed
            sMsg = "Save drawing before returning to the Home screen?"
            ' A reply of 2 saves and leaves (or stays while the drawing is still unsaved), 1 leaves
            ' without saving, and any other reply keeps the drawing open.
            iResponse = CustomBox(sMsg, 3)
            Select Case iResponse
                ' Before saving, erased entities are purged and unused symbol definitions
                ' unloaded, so the saved file omits both.
                Case 2
                    'purge entities marked for deletion
                    gActiveCAD.PurgeErased()

                    'unload any unused symbols from the database
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    'save the new drawing
                    If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = String.Empty Then
                        ' A default name, Nothing or an empty name counts as never saved, so Save
                        ' As runs with the save-as code in glCurrUserTool. Otherwise the file is
                        ' written in place to CurrPath plus the name, and the changed flag is
                        ' cleared only if SaveLAS reports success.
                        glCurrUserTool = 2080
                        Call SaveFileAs()
                    Else
                        bReturnVal = gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                        If bReturnVal Then
                            gbDrawingHasChanged = False
                        End If
                    End If
                    ' If neither save path cleared the flag, the tool is reset to KEY_NULL and the
                    ' form stays open with the drawing intact.
                    If gbDrawingHasChanged = True Then
                        glCurrUserTool = gFunctionValue.KEY_NULL
                        Exit Sub
                    End If

                    'close the active form
                    Me.Dispose()

                    'go back to the Home screen where the user can choose a module
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                ' Reply 1 discards changes: the form closes with no purge, symbol unload or save.
                Case 1
                    'close the active form
                    Me.Dispose()

                    'go back to the Home screen where the user can choose a module
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case Else
                    'user cancelled request or selected something else
            End Select
        End If
    End Sub
#End Region

#Region "Canvas Navigation"
    ''' <summary>
    ''' Unlike the other handlers here, this one has no Handles clause, so it runs only if it is
    ''' attached to an event by other means.
    ''' </summary>
    Private Sub DeleteKeyButton_ItemClick(sender As Object, e As ItemClickEventArgs)
        CAD1_DeleteKey()
    End Sub

    ''' <summary>
    ''' These buttons call the matching key routines directly, giving on-screen taps the same effect
    ''' as the keyboard keys.
    ''' </summary>
    Private Sub EnterKeyButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnEnter.ItemClick
        CAD1_EnterKey()
    End Sub

    Private Sub SpaceBarButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSpace.ItemClick
        CAD1_SpaceBar()
    End Sub

    Private Sub EscapeKeyButton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnEscape.ItemClick
        CAD1_EscapeKey()
    End Sub
#End Region

End Class
