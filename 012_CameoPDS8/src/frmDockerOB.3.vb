' Runs a floating tool panel whose controls change with the active CAD user tool held in
' glCurrUserTool, then turns the user's choices into calls on gActiveCAD or on event routines such
' as ChangePropertiesEvent, NotchesEvent and SelectionEvent. Load resets the shared
' change-properties and filter values to -1, fills only the controls of the current tool, and
' clears bIsLoading when it ends. Control handlers check bIsLoading, so values pushed into
' controls during setup are not taken as user input. Apply buttons and the Enter key then send the
' gathered values. Escape and FormClosing tear the panel down.
Imports DevExpress.XtraEditors

Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmDockerOB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CloseDocker runs on every close, including the Me.Close calls in the Escape paths below.
        CloseDocker()
    End Sub

    Private Sub frmDockerOB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load hides the form and suspends layout while skin, position and per-tool controls are
        ' set, then resumes layout and shows it once at the end.
        Dim sProcName As String
        'turn flag on to indicate this form is being loaded
        'THIS MUST BE SET TO TRUE FOR IGNORING EVENTS ON CONTROLS
        'OTHERWISE THINGS GET CRAZY WHEN YOU WANT TO CLICK A 
        'CHECK BOX ***OR*** STOP THE CLICK EVENT FIRING (AS THE CASE MAY BE)
        bIsLoading = True

        Try
            gbShowDocker = True
            ' Load my docker options 
            bIsLoading = True
            Me.Hide()
            SuspendLayout()
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            WindowState = FormWindowState.Normal
            TopMost = True

            ' The default position (500,200) is used when no point was saved (0,0) or the saved X
            ' is within 200 pixels of the display's right edge. For example, with a width of 1920,
            ' a saved X of 1800 is past 1720 and is reset, while 1700 is kept.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 200)
            ElseIf udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 200)
            Else
                Me.Location = udtFormSettings.formDockerPt
            End If
            ' reset global variables
            iCHStyle = -1
            ' These -1 values and the empty colour are the "not chosen" defaults. Apply sends them
            ' unchanged if the user never picks a width, style or type.
            iCHWidth = -1
            iCHLayer = -1
            iCHColor = Nothing

            SelFilter.Kind = -1
            SelFilter.Layer = -1
            SelFilter.Color = Nothing
            SelFilter.Style = -1
            SelFilter.Width = -1

            ' **************************************************
            ' Initialize properties data
            ' **************************************************
            chkYP.Checked = bScaleProportional

            ' Only the controls of the active tool are filled. Tool codes 1056 and 1073 are
            ' matched by number and have their own loaders.
            Select Case glCurrUserTool
                Case 1056
                    LoadSizeRangesComboBox()
                Case PDS_USERTOOL_PROPERTIES
                    cboStyle.Properties.Items.Clear()
                    cboStyle.Properties.Items.Add("_____________________________")
                    ' The style combo's first entry is a separator line, followed by the line
                    ' types in a fixed order. cboCHStyle and cboSFStyle are filled the same way,
                    ' so LineStyleArray is indexed by this same list position.
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                    cboColorEdit.Color = Obj.Color
                    cboStyle.SelectedIndex = GetLineStyle()
                    cboType.SelectedIndex = Obj.Type
                    sType = cboType.Text
                    ' Only widths 0 to 4 have a button. Any other width leaves every width button
                    ' unchecked.
                    Select Case Obj.Width
                        Case 0 : btnWidth0.Checked = True
                        Case 1 : btnWidth1.Checked = True
                        Case 2 : btnWidth2.Checked = True
                        Case 3 : btnWidth3.Checked = True
                        Case 4 : btnWidth4.Checked = True
                    End Select
                Case PDS_USERTOOL_CHANGEOBJECTPROPERTIES
                    Select Case Obj.Width
                        Case 0 : chbtnCHWidth0.Checked = True
                        Case 1 : chbtnCHWidth1.Checked = True
                        Case 2 : chbtnCHWidth2.Checked = True
                        Case 3 : chbtnCHWidth3.Checked = True
                        Case 4 : chbtnCHWidth4.Checked = True
                    End Select
                    cboCHStyle.Properties.Items.Add("_____________________________")
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                    ' These assignments fire the combos' change handlers. Style and type handlers
                    ' skip their work while bIsLoading is set, but the type handler still writes
                    ' its colour into cboCHColorEdit. Setting the colour from Obj on the next line
                    ' comes after it, so the object's own colour is what ends up shown.
                    cboCHStyle.SelectedIndex = GetLineStyle()
                    cboCHType.SelectedIndex = Obj.Type
                    cboCHColorEdit.Color = Obj.Color
                    ' iCHLayer starts from the object's current type, so an Apply with no new type
                    ' choice still passes a layer.
                    iCHLayer = GetLayerFromType()
                Case PDS_USERTOOL_NOTCHESSPECIAL
                    cboNTColorEdit.Color = Obj.Color
                    cmdNTApply.Enabled = True
                    cmdNTRotate.Enabled = False
                    ' No notch shape is chosen yet. Rotate stays disabled until Apply has run
                    ' once.
                    iNTType = -1
                Case PDS_USERTOOL_OBJECTMANAGER
                    SetObjectManager()
                Case PDS_USERTOOL_PLUS_SYMBOLS
                    cboPSColorEdit.Color = Obj.Color
                Case PDS_USERTOOL_STYLEFILTER
                    cboSFStyle.Properties.Items.Add("_____________________________")
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))
                Case 1073
                    LoadSizeManager()
            End Select
            ' ********************************************************************
            ' Resume Layout and Show form
            ' ********************************************************************
            ResumeLayout()
            Me.Show()
            ' ********************************************************************
        Catch ex As Exception
            ' Errors are logged under this method's name without a dialog. The Finally block still
            ' clears bIsLoading, so the control handlers work again even after a failed load.
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
        Finally
            'turn flag off to indicate this form has finished loading
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Escape aborts the running command, clears the selection, returns to the selection tool and
    ''' closes the panel. The notch tool gets AbortOperation first.
    ''' </summary>
    Private Sub frmDocker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyDown runs before KeyPress, so this full cleanup path is what normally handles Escape.
        If e.KeyData = Keys.Escape Then
            Select Case glCurrUserTool
                Case PDS_USERTOOL_NOTCHESSPECIAL
                    gActiveCAD.AbortOperation()
            End Select
            ' The command and tool are cleared and the selection dropped before the redraw, so the
            ' drawing is refreshed without highlights before the selection tool is restored.
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            ' RESTORE SELECTION TOOL
            gActiveCAD.SelectionTool()
            lblCmd.Text = "" ' this should refresh the command as well
            Me.Close()
        End If
    End Sub

    Private Sub frmDocker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ' While the selection frame is visible, Enter performs the selection step instead
                ' of the active tool's action.
                If fraSE.Visible = True Then
                    SelectionEvent()
                Else

                    Select Case glCurrUserTool
                        Case 1056
                            ' no need to do anything here
                        Case PDS_USERTOOL_CHANGEOBJECTPROPERTIES
                            ' The colour is read from the editor at the moment Enter is pressed.
                            ' The other change values come from the handlers as the user picks
                            ' them.
                            iCHColor = cboCHColorEdit.Color
                            ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)
                        Case PDS_USERTOOL_NOTCHESSPECIAL
                            NotchesEvent(iNTType)
                        Case PDS_USERTOOL_PROPERTIES
                            ' Need to change the layer 
                            PropertiesEvent(sType, TempType, TempColor, TempWidth, TempStyle)
                        Case 2228
                            SaveSymbolEvent()
                        Case PDS_USERTOOL_UNALIGN
                            UnAlignEvent()
                        Case Else
                            'do nothing
                    End Select
                End If

            ' This path only restores the selection tool and closes. It does not do the abort
            ' and deselect that KeyDown does.
            Case ChrW(Keys.Escape)
                gActiveCAD.SelectionTool()
                lblCmd.Text = "" ' this should refresh the command as well
                Me.Close()
            Case Else
                ' Nothing
        End Select
    End Sub

    ' Will check user tool and set focus to proper control
    Private Sub frmDocker_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load's Show call, so the focus set here goes to a visible control.
        Select Case glCurrUserTool
            Case 1056
                txtPatternName.Focus()
            Case PDS_USERTOOL_NOTCHESSPECIAL
                txtNTDepth.Focus()
        End Select
    End Sub

    Private Sub LoadObjectTypeCombo()

        ' Each tool fills its own type combo. The combo position is the type index used elsewhere:
        ' for example, cboCHType_SelectedIndexChanged maps 0 to 11 in this exact order. Reordering
        ' or inserting items here would change which layer and colour each entry gets. The
        ' style-filter list differs from position 9 onward (Text, Notches, Symbols, Rules).
        Select Case glCurrUserTool
            Case PDS_USERTOOL_CHANGEOBJECTPROPERTIES
                cboCHType.Properties.Items.Clear()
                cboCHType.Properties.Items.Add("Sew Line")
                cboCHType.Properties.Items.Add("Cut Line")
                cboCHType.Properties.Items.Add("Internal Line")
                cboCHType.Properties.Items.Add("Cut Out")
                cboCHType.Properties.Items.Add("Dart Leg")
                cboCHType.Properties.Items.Add("Grainline")
                cboCHType.Properties.Items.Add("Mirror Line")
                cboCHType.Properties.Items.Add("Foldline")
                cboCHType.Properties.Items.Add("Bias Grainline")
                cboCHType.Properties.Items.Add("Grade Ref Line")
                cboCHType.Properties.Items.Add("Stripe Line")
                cboCHType.Properties.Items.Add("Plaid Line")
            Case PDS_USERTOOL_STYLEFILTER
                cboSFType.Properties.Items.Clear()
                cboSFType.Properties.Items.Add("Sew Line")
                cboSFType.Properties.Items.Add("Cut Line")
                cboSFType.Properties.Items.Add("Internal Line")
                cboSFType.Properties.Items.Add("Cut Out")
                cboSFType.Properties.Items.Add("Dart Leg")
                cboSFType.Properties.Items.Add("Grainline")
                cboSFType.Properties.Items.Add("Mirror Line")
                cboSFType.Properties.Items.Add("Foldline")
                cboSFType.Properties.Items.Add("Bias Grainline")
                cboSFType.Properties.Items.Add("Text")
                cboSFType.Properties.Items.Add("Notches")
                cboSFType.Properties.Items.Add("Symbols")
                cboSFType.Properties.Items.Add("Rules")
            Case PDS_USERTOOL_PROPERTIES
                cboType.Properties.Items.Clear()
                cboType.Properties.Items.Add("Sew Line")
                cboType.Properties.Items.Add("Cut Line")
                cboType.Properties.Items.Add("Internal Line")
                cboType.Properties.Items.Add("Cut Out")
                cboType.Properties.Items.Add("Dart Leg")
                cboType.Properties.Items.Add("Grainline")
                cboType.Properties.Items.Add("Mirror Line")
                cboType.Properties.Items.Add("Foldline")
                cboType.Properties.Items.Add("Bias Grainline")
                cboType.Properties.Items.Add("Grade Ref Line")
                cboType.Properties.Items.Add("Stripe Line")
                cboType.Properties.Items.Add("Plaid Line")
        End Select

    End Sub

    Public Function CheckForSelected() As Boolean

        ' The result is True unless the CAD reports no selection. In that case the user is told to
        ' select objects first and False is returned.
        CheckForSelected = True
        If gActiveCAD.IsAnythingSelected = False Then
            sMsg = "Please select objects."
            CustomBox(sMsg, 1)
            CheckForSelected = False
        End If
    End Function
    ''' <summary>
    ''' One handler serves all five width buttons. Each button's Tag holds its width, so button 3
    ''' with Tag 3 sets iCHWidth to 3.
    ''' </summary>
    Private Sub CHWidthButtons(sender As Object, e As EventArgs) Handles chbtnCHWidth0.Click, chbtnCHWidth1.Click, chbtnCHWidth2.Click, chbtnCHWidth3.Click, chbtnCHWidth4.Click
        If bIsLoading Then Return
        Dim the_btn = DirectCast(sender, DevExpress.XtraEditors.CheckButton)

        If the_btn IsNot Nothing Then
            iCHWidth = the_btn.Tag
        End If
    End Sub

    ''' <summary>
    ''' Any of the four checkboxes triggers a full recompute of all four flags and their enabled
    ''' controls. The flags therefore always mirror the checkboxes, whichever one fired.
    ''' </summary>
    Private Sub chkCHStyle_CheckedChanged(sender As Object, e As EventArgs) Handles chkCHStyle.CheckedChanged, chkCHType.CheckedChanged, chkCHWidth.CheckedChanged, chkCHColor.CheckedChanged
        If bIsLoading Then Return

        bChangeColor = chkCHColor.Checked
        cboCHColorEdit.Enabled = bChangeColor

        bChangeStyle = chkCHStyle.Checked : cboCHStyle.Enabled = bChangeStyle

        bChangeType = chkCHType.Checked : cboCHType.Enabled = bChangeType

        bChangeWidth = chkCHWidth.Checked
        chbtnCHWidth0.Enabled = bChangeWidth
        chbtnCHWidth1.Enabled = bChangeWidth
        chbtnCHWidth2.Enabled = bChangeWidth
        chbtnCHWidth3.Enabled = bChangeWidth
        chbtnCHWidth4.Enabled = bChangeWidth

    End Sub
    Private Sub CHApply(sender As Object, e As EventArgs) Handles btnCHApply.Click

        ' The editor colour is read only when the colour change is ticked. Otherwise iCHColor
        ' keeps the value left by the type handler or the colour editor.
        If bChangeColor = True Then iCHColor = cboCHColorEdit.Color

        ' Sending default values to engine 11/14/2022
        ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)

    End Sub
    Private Sub cboCHStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCHStyle.SelectedIndexChanged
        If bIsLoading Then Return
        Dim index As Integer = cboCHStyle.SelectedIndex
        ' The combo position is mapped to a line-style value through LineStyleArray. Position 0 is
        ' the separator entry added in Load.
        iCHStyle = LineStyleArray(index)
    End Sub

    Private Sub cboCHColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles cboCHColorEdit.EditValueChanged
        ' This handler does not check bIsLoading, so colours pushed in by code are checked too.
        iCHColor = cboCHColorEdit.EditValue

        ' Both tests are needed: a colour built as FromArgb(255,255,255) is not equal to the named
        ' Color.White under =, but the R, G and B test catches it. White is swapped for black in
        ' both the variable and the editor.
        If iCHColor = Color.White Or (iCHColor.R = 255 And iCHColor.G = 255 And iCHColor.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", 1)
            iCHColor = Color.Black
            cboCHColorEdit.EditValue = Color.Black
        End If
    End Sub

    Private Sub cboCHType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCHType.SelectedIndexChanged
        If Not bIsLoading Then
            ' Choosing a type sets the type-change flag even if the Type checkbox is unticked. It
            ' also sets the layer and a default colour for that type.
            bChangeType = True
            Select Case cboCHType.SelectedIndex
                Case 0 ' Sew Line
                    iCHLayer = 14
                    iCHColor = colSewLines
                Case 1 ' Cut Line
                    iCHLayer = 1
                    iCHColor = colBoundary
                Case 2 ' Internal Line
                    iCHLayer = 8
                    iCHColor = colInternalLine
                Case 3 ' Cut Out
                    iCHLayer = 11
                    iCHColor = colInternalCutOut
                Case 4 ' Dart Leg
                    iCHLayer = 40
                    iCHColor = colDartLeg
                Case 5 ' Grainline
                    iCHLayer = 7
                    iCHColor = colGrainline
                Case 6 ' Mirror Line
                    iCHLayer = 6
                    iCHColor = colMirrorLine
                Case 7 ' Foldline
                    iCHLayer = 49
                    iCHColor = colFoldline
                Case 8 ' Bias Grainline
                    iCHLayer = 17
                    iCHColor = colBiasGrainline
                Case 9 ' Grade Ref Line
                    iCHLayer = 5
                    iCHColor = colGradeLine
                Case 10 ' Stripe Line
                    iCHLayer = 9
                    iCHColor = colStripeLine
                Case 11 ' Plaid Line
                    iCHLayer = 10
                    iCHColor = colPlaidLine
            End Select
        End If

        ' A fully transparent black colour from the table is shown as plain black instead.
        If iCHColor = Color.FromArgb(0, 0, 0, 0) Then
            iCHColor = Color.Black
        End If

        ' Writing to the editor fires EditValueChanged, which copies the colour back into iCHColor
        ' and applies the white check.
        cboCHColorEdit.EditValue = iCHColor
    End Sub

    Private Sub optNTButtons(sender As Object, e As EventArgs) Handles optNT4.Click, optNT3.Click, optNT2.Click, optNT1.Click, optNT0.Click
        If bIsLoading Then Return
        Dim tmpCtrl = DirectCast(sender, CheckEdit)

        ' Each notch option's Tag is its shape index. Tag 0 (Slit) has no width, so its width box
        ' is disabled. All other shapes enable it.
        iNTType = tmpCtrl.Tag

        Select Case iNTType
            Case 0 ' Slit
                txtNTWidth.Enabled = False
            Case Else
                txtNTWidth.Enabled = True
        End Select
    End Sub
    Private Sub cmdNTApply_Click(sender As Object, e As EventArgs) Handles cmdNTApply.Click
        ' Rotate is enabled once notches have been placed. The value passed is -1 if no shape
        ' option was clicked since load.
        cmdNTRotate.Enabled = True

        NotchesEvent(iNTType)

    End Sub

    Private Sub cmdNTRotate_Click(sender As Object, e As EventArgs) Handles cmdNTRotate.Click
        Dim bRetVal As Boolean
        Dim iKind As Long
        Dim lId As Long = -1
        Dim dAngle As Double
        Dim sProcName As String

        Try   ' keep from ever crashing
            If gActiveCAD.IsAnythingSelected() = False Then
                sMsg = "Please select notches to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            bRetVal = gActiveCAD.First(lId)

            ' This loop walks only the selected objects. For each object of kind 14, its symbol
            ' angle is increased by DEG2RAD(180); other kinds are skipped. Two clicks add a full
            ' turn. Redraw runs once, after the loop.
            bRetVal = gActiveCAD.FirstSelected(lId)
            While bRetVal

                iKind = gActiveCAD.GetKind(lId)
                If iKind = 14 Then
                    dAngle = gActiveCAD.GetSymAngle(lId)
                    dAngle += DEG2RAD(180)
                    bRetVal = gActiveCAD.SetSymAngle(lId, dAngle)
                End If

                bRetVal = gActiveCAD.NextSelected(lId)

            End While
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub RLButtons_CheckedChanged(sender As Object, e As EventArgs) Handles optRL0.Click, optRL1.Click, optRL2.Click
        If bIsLoading Then Return

        Dim tmpCtrl = DirectCast(sender, CheckEdit)

        Dim iRetValue As Integer

        ' Each reference-line option's Tag is copied to iRefLine, which cmdRLApply_Click passes
        ' on. Three options with Tags from the designer feed it.
        iRetValue = tmpCtrl.Tag

        iRefLine = iRetValue

    End Sub

    Private Sub cmdRLApply_Click(sender As Object, e As EventArgs) Handles cmdRLApply.Click
        ReferenceLinesEvent(iRefLine)
    End Sub


    Private Sub cmdSEButtons(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSE0.Click, cmdSE1.Click, cmdSE2.Click, cmdSE3.Click
        ' Create click event for each command button
        Dim bStatus As Boolean
        If bIsLoading Then Return

        Dim oInput = DirectCast(sender, DevExpress.XtraEditors.CheckButton)
        If Not oInput Is Nothing Then

            ' The button's Tag picks the action. Select All acts at once; the other three only
            ' switch the CAD into an interactive selection tool.
            Select Case CInt(oInput.Tag)

                Case 0 ' Select All

                    bStatus = gActiveCAD.SelectAll

                Case 1 ' Select Crossing

                    gActiveCAD.SelectCrossingTool()

                Case 2 ' Select Window

                    gActiveCAD.SelectWindowTool()

                Case 3 ' Select Adjacent

                    gActiveCAD.SelectAdjoiningTool()
            End Select
            ' The flag is set after any of these buttons, marking that the panel started the
            ' selection.
            gbDockerSelect = True

        End If
    End Sub
    Private Sub cmdSEApply_Click(sender As Object, e As EventArgs) Handles cmdSEApply.Click
        ' Apply and Enter (while the selection frame is visible) both end in SelectionEvent.
        SelectionEvent()
    End Sub
End Class
