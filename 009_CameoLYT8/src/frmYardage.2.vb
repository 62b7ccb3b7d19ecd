' Loads a saved or new cutting layout into the yardage CAD view and wires its toolbar. On Load,
' one of two paths runs for each style slot: new layouts build markers from the style, pattern and
' size records, while edited layouts first reload the saved LAS drawing and then re-edit those
' markers. Both paths then fill the status labels, set up both CAD controls, save the drawing back
' to LAS and store the layout record. The form-level flag bIsLoading stops Resize from zooming
' until Load ends. Toolbar handlers only set a command code (glCurrUserTool or glCurrZoomTool)
' before calling TrackUndo or ProcessZoomCommands, and FormClosing decides whether the whole
' program ends.
Imports System.IO
Imports DevExpress.XtraBars
Partial Public Class frmYardage
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmYardage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iLoop As Integer = 0
        Dim sFullNamePath As String = ""

        Try
            ' bIsLoading is set before anything else so that Resize events raised while controls
            ' and skins are applied do not call ZoomAllTool on a half-loaded drawing; the Finally
            ' block clears it again even if loading throws.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' From here on the rest of the form works through gActiveCAD and gPatternsCAD, so both
            ' globals must point at this form's controls before any loading step runs.
            gActiveCAD = CAD1      'Set Global CAD object to active CAD (default name)
            gPatternsCAD = CADPatterns
            Dim sFileName As String = gsSystemPath & "\Contents\Toolbars" & "\LYTToolbarLayout.xml"

            ' The toolbar layout is restored only if an XML file exists; otherwise the designer
            ' layout stays in place. btnDone and a confirmed close write the same file back.
            If File.Exists(gsSystemPath & "\Contents\Toolbars" & "\LYTToolbarLayout.xml") Then
                barToolbars.RestoreLayoutFromXml(sFileName)
            End If

            SetToolTips()
            If udtGlobal.ShowSuperTips Then LoadSuperToolTips()
            ' Both selector buttons start disabled and are turned on only inside the slot loop,
            ' when at least one slot uses graded (case 4) or quick patch (case 5) patterns.
            btnSizeSelect.Enabled = False
            btnClientSelect.Enabled = False

            ' New layouts build markers from the records. Edited layouts go to the ElseIf branch,
            ' which reloads the saved drawing instead.
            If udtLayout.LayoutEditFlag = False Then
                iLoop = 0

                For iLoop = 0 To udtLayout.StyleCount - 1          'Loop through Style Array (maximum of 5 SLOTS)
                    ' Slots marked "Deleted" are skipped entirely, so their index still counts in
                    ' iLoop and keeps the "_n" suffix numbering used by the tree builders aligned
                    ' with slot positions.
                    If udtLayout.StylesList(iLoop) <> "Deleted" Then
                        ' StyleNum and PatternType are set from this slot before the loads below,
                        ' so each load and GetPatternFilePath run with the current slot's values
                        ' rather than the previous slot's.
                        udtStyle.StyleNum = udtLayout.StylesList(iLoop)

                        udtGlobal.PatternType = udtLayout.ModuleList(iLoop)
                        'Note: iModule is now 1 to 5...

                        'Load Style Record
                        LoadStyleRecord()

                        'Load Pattern Record
                        LoadPatternRecord()
                        GetPatternFilePath()

                        ' Only module values 1, 4 and 5 build a tree and a marker. Any other
                        ' module value loads its records but adds nothing to the tree or the
                        ' drawing.
                        Select Case udtLayout.ModuleList(iLoop)
                            Case 1 'Base Patterns

                                SetBasePatternTree(iLoop)
                                LoadNewBasePatternsMarker(iLoop)

                            Case 5 'Quick Patch Patterns

                                btnClientSelect.Enabled = True
                                SetClientPatternTree(iLoop)
                                LoadNewClientPatternsMarker(iLoop)

                            Case 4 'Graded Patterns

                                ' Graded slots also need the size range record, because
                                ' SetGradedPatternTree reads udtSizeRange sizes and giSizesQty for
                                ' this slot.
                                btnSizeSelect.Enabled = True
                                'Load Size and Graded Patterns
                                LoadSizeRangeRecord()

                                SetGradedPatternTree(iLoop)
                                LoadNewGradedPatternsMarker(iLoop)

                        End Select

                    End If

                Next iLoop

                'Rotate Patterns if Global Variable = TRUE
                RotatePatternsOnYardage()

                'Draw Bounding Rectangle
                DrawRectangle()

                'Display Spread Text 
                AddSpreadText()

            ElseIf udtLayout.LayoutEditFlag = True Then
                ' The edit path takes its length from the saved layout's fabric length, so the
                ' labels below show FLength rather than a recomputed length.
                LoadLayoutRecord()
                udtLayout.DisplayLength = udtLayout.FLength

                ' PatternType 6 is set before GetPatternFilePath so that gsFilePath and gsFileExt
                ' refer to layout files; the saved LAS is loaded only if it exists, and its result
                ' goes to bReturnVal.
                udtGlobal.PatternType = 6
                GetPatternFilePath()

                sFullNamePath = gsFilePath & udtLayout.Name & gsFileExt

                'Check if File already exists first...
                If File.Exists(sFullNamePath) Then
                    bReturnVal = gActiveCAD.LoadLAS(sFullNamePath)
                End If

                'Must Load StyleRecord first to Load PatternList...
                For iLoop = 0 To udtLayout.StyleCount - 1          'Loop through Style Array (maximum of 5 SLOTS)
                    ' This first pass runs the same record loads as the second pass for every
                    ' active slot before gsPieceArray is sized, so whatever these loads set is
                    ' already in place at the ReDim.
                    If udtLayout.StylesList(iLoop) <> "Deleted" Then
                        udtStyle.StyleNum = udtLayout.StylesList(iLoop)

                        udtGlobal.PatternType = udtLayout.ModuleList(iLoop)
                        'Note: iModule is now 1 to 5...

                        'Load Style Record
                        LoadStyleRecord()

                        'Load Pattern Record
                        LoadPatternRecord()

                        If udtGlobal.PatternType = 4 Then
                            LoadSizeRangeRecord()
                        End If
                    End If
                Next

                ' ReDim without Preserve discards any earlier contents. The bounds are upper
                ' bounds, so StyleCount 2 and TotalPieceCount 10 give a 3 by 11 array.
                ReDim gsPieceArray(udtLayout.StyleCount, udtLayout.TotalPieceCount)

                ' The second pass reloads each slot's records again, because the first pass left
                ' the globals holding only the last slot's values, and then calls the Edit marker
                ' routines, which work against the drawing loaded above.
                For iLoop = 0 To udtLayout.StyleCount - 1          'Loop through Style Array (maximum of 5 SLOTS)
                    If udtLayout.StylesList(iLoop) <> "Deleted" Then
                        udtStyle.StyleNum = udtLayout.StylesList(iLoop)

                        udtGlobal.PatternType = udtLayout.ModuleList(iLoop)
                        'Note: iModule is now 1 to 5...

                        'Load Style Record
                        LoadStyleRecord()

                        'Load Pattern Record
                        LoadPatternRecord()
                        GetPatternFilePath()

                        Select Case udtLayout.ModuleList(iLoop)
                            Case 1 'Base Patterns

                                SetBasePatternTree(iLoop)
                                EditBasePatternsMarker(iLoop)

                            Case 5 'Quick Patch Patterns

                                btnClientSelect.Enabled = True
                                SetClientPatternTree(iLoop)
                                EditClientPatternsMarker(iLoop)

                            Case 4 'Graded Patterns

                                btnSizeSelect.Enabled = True
                                'Load Size and Graded Patterns
                                LoadSizeRangeRecord()

                                SetGradedPatternTree(iLoop)
                                EditGradedPatternsMarker(iLoop)

                        End Select

                    End If

                Next iLoop
            End If

            ' Both strings use DisplayLength. For example, 72 in with iUnits 0 gives "72 in / 2
            ' yds" (72 / 12 / 3). With iUnits 1, 250 cm gives 250 * 0.01 = "2.5 m".
            Dim sYds As String = ""
            Dim sIns As String = CStr(Math.Round(udtLayout.DisplayLength, 3)) & " " & udtGlobal.sUnits
            Select Case udtGlobal.iUnits
                Case 1
                    sYds = CStr(Math.Round(udtLayout.DisplayLength * 0.01, 2)) & " " & udtGlobal.sYdUnits
                Case Else
                    sYds = CStr(Math.Round(udtLayout.DisplayLength / 12 / 3, 2)) & " " & udtGlobal.sYdUnits
            End Select

            lblCurrLengthIns.Caption = "Current Length: " & sIns & " / " & sYds
            lblCurrWidth.Caption = "Width: " & udtLayout.DisplayWidth & " " & udtGlobal.sUnits

            ' A SpreadType outside these five values leaves lblSpreadType with its previous
            ' caption.
            Select Case udtLayout.SpreadType
                Case "Flat"
                    lblSpreadType.Caption = "Spread Type: Flat"
                Case "Folded"
                    lblSpreadType.Caption = "Spread Type: Folded"
                Case "Tube"
                    lblSpreadType.Caption = "Spread Type: Tube"
                Case "Faced"
                    lblSpreadType.Caption = "Spread Type: Faced"
                Case "Center Selvage"
                    lblSpreadType.Caption = "Spread Type: Center Selvage"
            End Select

            lblCurrLengthIns.Visibility = BarItemVisibility.Always
            lblCurrWidth.Visibility = BarItemVisibility.Always
            lblSpreadType.Visibility = BarItemVisibility.Always

            ' A non-empty StripePlaid name turns the stripe display on and copies the fabric size
            ' into udtStripe. An empty name leaves gbShowStripePlaid as it already was, since it
            ' is never cleared here.
            If udtLayout.StripePlaid <> "" Then
                gbShowStripePlaid = True
                udtStripe.StripePlaidName = udtLayout.StripePlaid
                udtStripe.StripeFLength = udtLayout.FLength
                udtStripe.StripeFWidth = udtLayout.FWidth
            End If

            If gbShowStripePlaid Then
                ' The stripe is drawn only for new layouts; in edit mode the loaded LAS drawing is
                ' shown as saved, and only the stripe buttons are enabled.
                If udtLayout.LayoutEditFlag = False Then
                    ShowStripePlaidOnLayout()
                End If
                btnShowStripes.Enabled = True
                btnClearStripe.Enabled = True
            End If
            btnCalculate.Enabled = True
            btnOverride.Enabled = True

            EnableToolbox(True)

            ' The caption and glyph reflect the global flags as they stand at load time; nothing
            ' here changes gbOverride or gbShowStripePlaid.
            Select Case gbOverride
                Case False
                    Me.btnOverride.Caption = "Override Constraints Off"
                Case True
                    Me.btnOverride.Caption = "Override Constraints On"
            End Select

            Select Case gbShowStripePlaid
                Case False
                    btnShowStripes.Glyph = My.Resources.LightOff
                Case True
                    btnShowStripes.Glyph = My.Resources.LightOn
            End Select
            ' The caption defaults to IN and switches to CM only when iUnits is 1, matching the
            ' two states Units_Click toggles between.
            btnUnits.Caption = "Units: IN"
            If udtGlobal.iUnits = 1 Then btnUnits.Caption = "Units: CM"
            Me.chkRotate.Checked = gbRotateOnPlace
            'some DRAWING ENVIRONMENT SETTINGS
            gActiveCAD.ShowScrollBars(True)

            ' Handle and construction points are hidden and commands are intercepted on the main
            ' drawing before the default object settings below are applied.
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetHandlePoint(False)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.InterceptCommand(True)

            'some DEFAULT SITTINGS
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width)
            gActiveCAD.SetLineType(-1, Obj.Style)

            ' Locking these two layers keeps their text objects from being selected or moved with
            ' the pattern pieces.
            gActiveCAD.SetLayerLock(41, True) 'Numbering
            gActiveCAD.SetLayerLock(46, True) 'SizeText
            gActiveCAD.DelayZoomAllTool(100)

            'DRAWING ENVIRONMENT SETTINGS
            gPatternsCAD.SetPreviewMode(True)
            gPatternsCAD.SetConstructionPoint(False)
            gPatternsCAD.SetHandlePoint(False)
            gPatternsCAD.DelayZoomAllTool(100)

            ' PatternType is reset to 6 here because the slot loops leave it at the last slot's
            ' module value; without this, GetPatternFilePath would build a style path and the
            ' layout would be saved there.
            udtGlobal.PatternType = 6
            GetPatternFilePath()
            sFileName = gsFilePath & udtLayout.Name & gsFileExt

            ' The drawing is saved at the end of both paths, so a newly built layout exists on
            ' disk as an LAS file before the user edits it.
            bReturnVal = gActiveCAD.SaveLAS(sFileName)

            gbLayoutSet = True
            gbLayoutSaved = True
            ' Undo history starts empty at load; temp files are cleared after the save above so
            ' that only the saved LAS remains.
            giUndoLevel = 0   'Initialize UndoLevel

            KillTempFiles()

            udtLayout.LayoutSaved = True

            ' A layout record is written only if CheckForLayoutRecord finds none, so reopening an
            ' existing layout does not overwrite its record here.
            If CheckForLayoutRecord() = False Then
                SaveLayoutRecord()
            End If

            sbStyleNum.Caption = "Layout: " & udtLayout.Name

            bIsLoading = False
        Catch ex As Exception
            ' The failing method's name comes from reflection and is passed with the exception to
            ' GeneralError; the Finally block still clears bIsLoading afterwards.
            Dim sCurrentProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrentProcedure, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Closing either ends the whole process through End or is cancelled. gbCancelExit and
    ''' gbProgramClosing are reset first, so values left from an earlier close attempt cannot decide
    ''' this one.
    ''' </summary>
    Private Sub frmYardage_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            gbCancelExit = False
            gbProgramClosing = False
            If gbShowHelp = True Then frmHelp.Dispose()
            KillTempFiles()

            'Retail Mode ON
            If gbRetailMode = False Then
                gbProgramClosing = True
            End If

            If gbRetailMode = True Then

                ' Or evaluates both checks. An empty or unchanged drawing closes without a prompt,
                ' but still saves the layout settings.
                If gActiveCAD.IsDrawingEmpty = True Or gbDrawingHasChanged = False Then
                    gbProgramClosing = True
                    UpdateLayoutSettings()
                Else
                    ' gbCancelExit is read right after ExitProgram returns, so its value at that
                    ' point decides whether this close is cancelled. The toolbar layout is saved
                    ' only when the close goes ahead.
                    ExitProgram()   'Check if User wants to Save his changes...
                    e.Cancel = gbCancelExit   'Allow or Deny Form.Close() event
                    If gbCancelExit = False Then

                        gbProgramClosing = True
                        UpdateLayoutSettings()

                        Dim LYTLayoutXMLFilePath As String = gsSystemPath & "\Contents\Toolbars" & "\LYTToolbarLayout.xml"
                        barToolbars.SaveLayoutToXml(LYTLayoutXMLFilePath)

                    End If

                End If
            End If

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Errors during closing are reported without a dialog, so a failure here cannot block
            ' the close with a modal prompt.
            GeneralErrorNoDialog(sCurrentProcedure, ex)
        Finally
            ' End terminates the application at once, skipping any further form events. Because it
            ' sits in Finally, it runs even after an exception once gbProgramClosing is True and
            ' the close was not cancelled.
            If gbCancelExit = False And gbProgramClosing Then

                End
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds one root node for this style slot and a child for each piece flagged in gbPatternList.
    ''' RootNode and Nodx are form-level, so after the call RootNode refers to the last root added.
    ''' </summary>
    Private Sub SetBasePatternTree(ByVal iStyleNum As Integer)
        Try
            Dim lCount As Long
            Dim sSymbolName As String
            Dim iLoop2 As Integer

            If udtLayout.Upgraded = False Then
                ' The + is evaluated before &, so slot 0 of style "ab12" gives a root text of
                ' "AB12_1". The suffix is always the slot index plus one.
                RootNode = tvPatterns.Nodes.Add(udtStyle.StyleNum.ToUpper & "_" & iStyleNum + 1)
                RootNode.Tag = udtStyle.StyleNum.ToUpper
                RootNode.ImageIndex = 3
                RootNode.SelectedImageIndex = 3

                ' Pieces whose gbPatternList entry for this slot is False get no node, so the tree
                ' lists only the pieces chosen for the layout.
                For iLoop2 = 0 To udtPatterns.NumPieces - 1
                    If gbPatternList(iStyleNum, iLoop2) = True Then
                        Nodx = RootNode.Nodes.Add(udtPatterns.PieceNames(iLoop2))
                        Nodx.ImageIndex = 4
                        Nodx.SelectedImageIndex = 4
                        Nodx.Tag = udtPatterns.PieceNames(iLoop2) & "_" & iStyleNum + 1
                    End If
                Next

            Else 'set to pre version 8 meaning load from patterns.cadd

                ' Upgraded layouts take their roots from the symbol definitions already in the
                ' active CAD drawing: one childless root per symbol. If there are none, RootNode
                ' keeps whatever node an earlier call left.
                lCount = gActiveCAD.GetSymbolDefinitionCount()

                For iLoop2 = 0 To lCount - 1
                    sSymbolName = gActiveCAD.GetSymbolDefName(iLoop2)
                    RootNode = tvPatterns.Nodes.Add(sSymbolName)
                    RootNode.Tag = sSymbolName
                    RootNode.ImageIndex = 3
                    RootNode.SelectedImageIndex = 3

                Next

            End If

            ' Only the most recently added root is expanded and scrolled into view; roots from
            ' other slots keep their current state.
            If RootNode IsNot Nothing Then
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the quick patch tree: for each client name listed for this slot, one child per
    ''' flagged piece, with text "piece_client".
    ''' </summary>
    Private Sub SetClientPatternTree(ByVal iStyleNum As Integer)
        Try
            Dim lCount As Long
            Dim lIndex As Integer
            Dim sSymbolName As String
            Dim iLoop2 As Integer
            Dim iLoop3 As Integer

            If udtLayout.Upgraded = False Then
                RootNode = tvPatterns.Nodes.Add(udtStyle.StyleNum.ToUpper & "_" & iStyleNum + 1)
                RootNode.Tag = udtStyle.StyleNum.ToUpper
                RootNode.ImageIndex = 3
                RootNode.SelectedImageIndex = 3

                ' The inner loop runs over every piece for each client, so 2 clients and 3 flagged
                ' pieces give 6 child nodes under the single root.
                For iLoop2 = 0 To giClientCount(iStyleNum, iStyleNum) - 1
                    sSymbolName = gsClientList(iStyleNum, iLoop2)

                    For iLoop3 = 0 To udtPatterns.NumPieces - 1
                        If gbPatternList(iStyleNum, iLoop3) = True Then

                            Nodx = RootNode.Nodes.Add(udtPatterns.PieceNames(iLoop3) & "_" & sSymbolName)
                            Nodx.ImageIndex = 4
                            Nodx.SelectedImageIndex = 4
                            Nodx.Tag = udtPatterns.PieceNames(iLoop3) & "_" & sSymbolName & iStyleNum + 1

                        End If
                    Next
                Next
            Else 'set to pre version 8 meaning load from patterns.cadd

                ' The symbol count is converted to Integer before looping over the symbol
                ' definitions by index.
                lCount = CInt(gActiveCAD.GetSymbolDefinitionCount())

                For lIndex = 0 To lCount - 1
                    sSymbolName = gActiveCAD.GetSymbolDefName(lIndex)
                    RootNode = tvPatterns.Nodes.Add(sSymbolName)
                    RootNode.Tag = sSymbolName
                    RootNode.ImageIndex = 3
                    RootNode.SelectedImageIndex = 3

                Next

            End If

            If RootNode IsNot Nothing Then
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the graded tree: a child for each flagged piece in each size whose quantity for this
    ''' slot is above zero. For example, piece "FRONT" with sizes S and M at quantities 2 and 0 in
    ''' slot 1 adds only "FRONT_S_2".
    ''' </summary>
    Private Sub SetGradedPatternTree(ByVal iStyleNum As Integer)
        Try
            Dim lCount As Long
            Dim lIndex As Integer
            Dim iSizeLoop As Integer
            Dim sSymbolName As String
            Dim iLoop2 As Integer

            If udtLayout.Upgraded = False Then

                RootNode = tvPatterns.Nodes.Add(udtStyle.StyleNum.ToUpper & "_" & iStyleNum + 1)
                RootNode.Tag = udtStyle.StyleNum.ToUpper
                RootNode.ImageIndex = 3
                RootNode.SelectedImageIndex = 3

                For iLoop2 = 0 To udtPatterns.NumPieces - 1
                    If gbPatternList(iStyleNum, iLoop2) = True Then

                        For iSizeLoop = 0 To udtSizeRange.SizeCount - 1
                            If giSizesQty(iStyleNum, iSizeLoop) > 0 Then

                                Nodx = RootNode.Nodes.Add(udtPatterns.PieceNames(iLoop2) & "_" & udtSizeRange.Sizes(iSizeLoop) & "_" & iStyleNum + 1)
                                ' The image index is the size's position in the size range, so
                                ' each size shows its own icon, unlike the fixed indices 3 and 4
                                ' used for roots and plain pieces.
                                Nodx.ImageIndex = iSizeLoop
                                Nodx.SelectedImageIndex = iSizeLoop
                                Nodx.Tag = udtPatterns.PieceNames(iLoop2) & "_" & udtSizeRange.Sizes(iSizeLoop) & "_" & iStyleNum + 1

                            End If
                        Next
                    End If
                Next

                ' This check sits inside each branch here, unlike the other two tree builders, but
                ' it has the same effect.
                If RootNode IsNot Nothing Then
                    RootNode.ExpandAll()
                    RootNode.EnsureVisible()
                End If

            Else 'set to pre version 8 meaning load from patterns.cadd

                lCount = CInt(gActiveCAD.GetSymbolDefinitionCount())

                For lIndex = 0 To lCount - 1
                    sSymbolName = gActiveCAD.GetSymbolDefName(lIndex)
                    RootNode = tvPatterns.Nodes.Add(sSymbolName)
                    RootNode.Tag = sSymbolName
                    RootNode.ImageIndex = 3
                    RootNode.SelectedImageIndex = 3

                Next

                If RootNode IsNot Nothing Then
                    RootNode.ExpandAll()
                    RootNode.EnsureVisible()
                End If

            End If

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resizes are ignored while Load runs. A normal or maximized window re-fits the whole drawing;
    ''' minimizing disposes the material setup form if it has been created.
    ''' </summary>
    Private Sub frmDrawing_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If bIsLoading = False Then
            Select Case WindowState
                Case FormWindowState.Normal
                    gActiveCAD.ZoomAllTool()
                Case FormWindowState.Maximized
                    gActiveCAD.ZoomAllTool()
                Case FormWindowState.Minimized
                    If frmMaterialSetup.Created Then frmMaterialSetup.Dispose()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Every toolbar handler below stores a command code and then calls TrackUndo, so any use
    ''' TrackUndo makes of glCurrUserTool sees the new code. The button does nothing else itself.
    ''' </summary>
    Private Sub CalculatorMenu_Click(sender As Object, e As EventArgs) Handles btnCalculate.ItemClick
        glCurrUserTool = 2030
        TrackUndo()

        ' The pattern caption is cleared when the calculator command is chosen.
        sbPattern.Caption = ""
    End Sub


    ''' <summary>
    ''' Switches between inch and centimetre display and recomputes the labels from FLength, which
    ''' is scaled by dUnits (1 or 2.54) and so is treated as inches.
    ''' </summary>
    Private Sub Units_Click(sender As Object, e As EventArgs) Handles btnUnits.ItemClick
        If udtGlobal.iUnits = 0 Then
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
            udtGlobal.sYdUnits = "m"
            btnUnits.Caption = "Units: CM"
        Else
            udtGlobal.iUnits = 0
            udtGlobal.dUnits = 1
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
            udtGlobal.sYdUnits = "yds"
            btnUnits.Caption = "Units: IN"
        End If
        Dim sYards As String = ""
        ' For FLength 90 in: inches give "90 in / 2.5 yds" (90 / 36), and centimetres give 228.6
        ' cm and 90 * 2.54 * 0.01 = 2.286, shown as "2.29 m".
        Dim sLength As String = Math.Round(udtLayout.FLength * udtGlobal.dUnits, 2) & " " & udtGlobal.sUnits

        Select Case udtGlobal.iUnits
            Case 0
                sYards = Math.Round(udtLayout.FLength / 36, 2) & " " & udtGlobal.sYdUnits
            Case 1
                sYards = Math.Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2) & " " & udtGlobal.sYdUnits
        End Select

        Dim dTmpWidth As Double = Math.Round(udtLayout.FWidth * udtGlobal.dUnits, 2)

        ' For folded spreads the shown width is double the fabric width, so a 30 in folded fabric
        ' reads 60 in, or 152.4 cm.
        If udtLayout.SpreadType = "Folded" Then
            dTmpWidth = dTmpWidth * 2
        End If

        Dim sWidth As String = dTmpWidth & " " & udtGlobal.sUnits
        lblCurrLengthIns.Caption = "Current Length: " & sLength & " / " & sYards
        lblCurrWidth.Caption = "Width: " & sWidth

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        glCurrUserTool = 2088
        TrackUndo()
    End Sub

    ''' <summary>
    ''' The toolbar layout is written before the done command code is set, so the positions are kept
    ''' whatever that command does next.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        'Save Toolbars positions back to default XML file location (the System Start-Up that is)
        Dim LYTLayoutXMLFilePath As String = gsSystemPath & "\Contents\Toolbars" & "\LYTToolbarLayout.xml"
        barToolbars.SaveLayoutToXml(LYTLayoutXMLFilePath)

        glCurrUserTool = 2090
        TrackUndo()
    End Sub

    Private Sub UndoMenu_Click(sender As Object, e As EventArgs) Handles btnUndo.ItemClick
        glCurrUserTool = 2163
        TrackUndo()
    End Sub

    Private Sub SelectAllMenu_Click(sender As Object, e As EventArgs) Handles btnSelectAll.ItemClick
        glCurrUserTool = 2210
        TrackUndo()
    End Sub

    Private Sub btnSelectSize_ItemClick(sender As Object, e As EventArgs) Handles btnSizeSelect.ItemClick
        glCurrUserTool = 1079
        TrackUndo()
    End Sub

    Private Sub btnStyleSelect_ItemClick(sender As Object, e As EventArgs) Handles btnStyleSelect.ItemClick
        glCurrUserTool = 1080
        TrackUndo()
    End Sub

    Private Sub btnClientSelect_ItemClick(sender As Object, e As EventArgs) Handles btnClientSelect.ItemClick
        glCurrUserTool = 1081
        TrackUndo()
    End Sub

    Private Sub CopyMenu_Click(sender As Object, e As EventArgs) Handles btnCopy.ItemClick
        glCurrUserTool = 2035
        TrackUndo()
    End Sub

    Private Sub FlipHMenu_Click(sender As Object, e As EventArgs) Handles btnFlipH.ItemClick
        glCurrUserTool = 2083
        TrackUndo()
    End Sub

    Private Sub FlipVMenu_Click(sender As Object, e As EventArgs) Handles btnFlipV.ItemClick
        glCurrUserTool = 2089
        TrackUndo()
    End Sub

    Private Sub RotateMenu_Click(sender As Object, e As EventArgs) Handles btnRotate.ItemClick
        glCurrUserTool = 2194
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Scale up and scale down share command code 2229, so giScaleDirection must be set before
    ''' TrackUndo runs to tell them apart (2 up, 1 down).
    ''' </summary>
    Private Sub ScaleMenu_Click(sender As Object, e As EventArgs) Handles btnScaleUp.ItemClick
        glCurrUserTool = 2229
        giScaleDirection = 2 'increase
        TrackUndo()
    End Sub

    Private Sub btnScaleDown_ItemClick(sender As Object, e As EventArgs) Handles btnScaleDown.ItemClick
        glCurrUserTool = 2229
        giScaleDirection = 1 'decrease
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Zoom commands use glCurrZoomTool and ProcessZoomCommands instead of glCurrUserTool, so
    ''' zooming leaves the current user tool code unchanged.
    ''' </summary>
    Private Sub ZoomAllMenu_Click(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        glCurrZoomTool = 2270
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomWindowMenu_Click(sender As Object, e As EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = 2273
        ProcessZoomCommands()
    End Sub

End Class
