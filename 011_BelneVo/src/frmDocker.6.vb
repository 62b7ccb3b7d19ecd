' Implements the floating tool panel that sets up inputs for whichever CAD tool is current and
' passes the user's choices to the drawing through gActiveCAD. The current tool number
' glCurrUserTool drives the work: Load prepares the matching tab, Shown puts focus on its input
' box, and Enter or an Apply button calls the matching event routine. The shared flag bIsLoading
' is true while Load fills the controls, and most change handlers return at once while it is set,
' so filling the controls does not count as user edits. Choices such as the scale, rotate, slash
' and locate-point modes are kept in shared variables until an Apply or Enter uses them.
Imports DevExpress.XtraEditors

Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Class-level scratch values for the four scale step buttons: w and ac hold the new X and Y
    ''' after a step up, and aa and ab hold them after a step down.
    ''' </summary>
    Dim w, aa, ab, ac As Double

    Private Sub frmDocker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set before any control is touched so that the change handlers triggered by filling the
        ' controls return early; the Finally block clears it even when an exception is thrown.
        bIsLoading = True
        Try
            gbShowDocker = True
            bIsLoading = True
            ' The form is hidden and its layout suspended while controls are filled, then shown
            ' again at the end, so a partly built panel is never painted.
            Me.Hide()
            Me.SuspendLayout()
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True
            ' A saved position of (0,0) is taken to mean no position was stored. A saved X closer
            ' than 200 to the right edge of the display also falls back to centering. For example,
            ' with a 1920-wide display, any X above 1720 centers the panel, so it does not open
            ' mostly off screen.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            ElseIf udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.Location = udtFormSettings.formDockerPt
            End If

            chkSZ.Checked = bScaleProportional

            lblFDUnits.Text = udtGlobal.sUnits
            lblOFUnits.Text = udtGlobal.sUnits
            lblLPUnits.Text = udtGlobal.sUnits
            lblSVUnits.Text = udtGlobal.sUnits
            lblMDUnits.Text = udtGlobal.sUnits
            lblRUUnits.Text = udtGlobal.sUnits
            lblSSUnits.Text = udtGlobal.sUnits
            lblSQUnits.Text = udtGlobal.sUnits
            lblSLUnits.Text = udtGlobal.sUnits

            ' Sets the preset offset and seam-line captions for the unit system. Inches use
            ' eighths from 0.125 to 1 and show the extra labels. Centimeters hide those labels and
            ' get their captions from SetOFDockerForCommaSep.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    chkOF0.Text = "0.125"
                    chkOF1.Text = "0.25"
                    chkOF2.Text = "0.375"
                    chkOF3.Text = "0.5"
                    chkOF4.Text = "0.625"
                    chkOF5.Text = "0.75"
                    chkOF6.Text = "0.875"
                    chkOF7.Text = "1"
                    lblOF0.Visible = True
                    lblOF1.Visible = True
                    lblOF2.Visible = True
                    lblOF3.Visible = True
                    lblOF4.Visible = True
                    lblOF5.Visible = True
                    lblOF6.Visible = True
                    chkSL0.Text = "0.125"
                    chkSL1.Text = "0.25"
                    chkSL2.Text = "0.375"
                    chkSL3.Text = "0.5"
                    chkSL4.Text = "0.625"
                    chkSL5.Text = "0.75"
                    chkSL6.Text = "0.875"
                    chkSL7.Text = "1"
                    lblSL0.Visible = True
                    lblSL1.Visible = True
                    lblSL2.Visible = True
                    lblSL3.Visible = True
                    lblSL4.Visible = True
                    lblSL5.Visible = True
                    lblSL6.Visible = True

                Case 1 'centimeters
                    lblSL0.Visible = False
                    lblSL1.Visible = False
                    lblSL2.Visible = False
                    lblSL3.Visible = False
                    lblSL4.Visible = False
                    lblSL5.Visible = False
                    lblSL6.Visible = False
                    lblOF0.Visible = False
                    lblOF1.Visible = False
                    lblOF2.Visible = False
                    lblOF3.Visible = False
                    lblOF4.Visible = False
                    lblOF5.Visible = False
                    lblOF6.Visible = False
                    SetOFDockerForCommaSep()

            End Select

            ' Only the current tool's controls are set up here; tools with no matching case,
            ' including 1063, need nothing at load time.
            Select Case glCurrUserTool
                Case 2160
                    ' This underscore entry is always first in the style list, so the line-type
                    ' descriptions fill the next seven positions.
                    cboOFStyle.Properties.Items.Add("_____________________________")

                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37))
                    cboOFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26))

                    cboOFType.SelectedIndex = Obj.Type
                    ' Must follow the SelectedIndex assignment. That assignment can run
                    ' cboOFType_SelectedIndexChanged, which writes iOFColor into the color editor,
                    ' and this line then puts the object's own color back.
                    cboOFColorEdit.Color = Obj.Color

                    iOFStyle = Obj.Style
                    iOFWidth = Obj.Width
                    iOFLayer = Obj.Layer
                    iOFColor = Obj.Color

                Case 1063

                Case 2218
                    If udtText.DimTextHeight = 0 Then udtText.DimTextHeight = 0.5
                    txtSKTextHeight.Text = (udtText.DimTextHeight * udtGlobal.dUnits).ToString
                    ' The dimension length is rounded to three places for display, so 12.34567
                    ' becomes "12.346"; that text is then sent as the override string for the
                    ' dimension.
                    txtSK.Text = Math.Round(gdDimLength, 3).ToString
                    Dim sTemp$ = txtSK.Text
                    udtText.DimTextHeight = CDbl(txtSKTextHeight.Text) / udtGlobal.dUnits
                    gActiveCAD.SetDimTextHeight(-1, udtText.DimTextHeight)
                    gActiveCAD.SetDimOverwriteString(-1, sTemp)

                Case 1048
                    FillFontCombo()
                    FillHeightCombo()

                Case 2219
                    ' EHandle ends up as the first selected entity, and that entity's color is
                    ' read as RGB to start the seam-line color editor.
                    bReturnVal = gActiveCAD.First(EHandle)
                    bReturnVal = gActiveCAD.FirstSelected(EHandle)
                    gActiveCAD.GetColorRGB(EHandle, iRed, iGreen, iBlue)
                    iSLColor = Color.FromArgb(iRed, iGreen, iBlue)
                    cboSLColorEdit.Color = iSLColor

                Case 2229
                    ' The X and Y scale boxes start from the shared scale values. bIsLoading is
                    ' still set, so the proportional mirroring in their TextChanged handlers does
                    ' not run.
                    txtSZ0.Text = gdpScaleValues.X.ToString
                    txtSZ1.Text = gdpScaleValues.Y.ToString


                Case Else

            End Select

            ' Any body type other than 1 or 2, including 0, is shown as "Women".
            Select Case udtGlobal.BodyType
                Case 1
                    cboShowBodyType.Text = "Men"
                Case 2
                    cboShowBodyType.Text = "Children"
                Case Else
                    cboShowBodyType.Text = "Women"
            End Select

            Me.ResumeLayout()
            Me.Show()

        Catch ex As Exception
            ' Errors are logged without a dialog, and the rest of the setup is skipped. Finally
            ' still clears bIsLoading.
            GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub frmDocker_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Select Case glCurrUserTool
                    ' Only these tools have an operation in progress that needs AbortOperation.
                    ' For every tool, the steps after this reset the command, tool and selection
                    ' and return to the selection tool.
                    Case 2053, 2082, 2121, 2131, 2223, 2226, 2240, 2241, 2243
                        gActiveCAD.AbortOperation()
                End Select
                gActiveCAD.ClearCommand()
                gActiveCAD.AbortTool()
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                gActiveCAD.SelectionTool()
                lblCmd.Text = ""
                ' Close runs the panel's FormClosing cleanup (CloseDocker), so nothing after it may
                ' touch its controls.
                Me.Close()
        End Select
    End Sub


    Private Sub frmDocker_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' Enter runs the Select tab when its frame is visible, whatever the current tool is.
        ' Otherwise it runs the event routine for the current tool, and tools 2121 and 2160 do
        ' nothing on Enter.
        Select Case e.KeyChar
            Case ControlChars.Cr
                If fraSE.Visible = True Then
                    Call SelectionEvent()
                Else
                    Select Case glCurrUserTool
                        Case 2035
                            Call CopyObjectsEvent()
                        Case 2121
                        Case 2160
                        Case 2190
                            Call RotateByAngleEvent(iRotateDirection)
                        Case 2229
                            Call ScaleEvent(iScaleDirection)
                        Case 1048
                            Call TextChangeEvent()
                    End Select
                End If
            ' Escape arriving as a character only returns to the selection tool and clears the
            ' command label before the form is disposed; the fuller reset is in the KeyDown
            ' handler.
            Case ChrW(27)
                gActiveCAD.SelectionTool()
                lblCmd.Text = ""
                Me.Dispose()
        End Select

    End Sub

    Private Sub frmDocker_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Focus goes to the first input box of the active tool, so the user can type a value and
        ' press Enter at once; other tools keep the default focus.
        Select Case glCurrUserTool
            Case 2035
                txtCO.Focus()
            Case 2053
                txtDT.Focus()
            Case 1063
                txtGRSts.Focus()
            Case 2121
                txtLP0.Focus()
            Case 2131
                txtMD.Focus()
            Case 2137
                txtMT0.Focus()
            Case 2160
                txtOF.Focus()
            Case 2041
                txtRCDeg.Focus()
            Case 2195
                txtRN.Focus()
            Case 2198
                txtRU.Focus()
            Case 2215
                txtSG.Focus()
            Case 2230
                txtSQ.Focus()
            Case 2223
                txtSS.Focus()
            Case 2226
                txtSV.Focus()
            Case 2229
                txtSZ0.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Builds the text-height list for the unit system. Centimeters step by 0.5, which is exact in
    ''' binary, so the list is the 15 values 0.5 to 7.5. Inches step by 0.1, and each value is
    ''' rounded to one decimal so small errors from adding 0.1 repeatedly do not show.
    ''' </summary>
    Private Sub FillHeightCombo()

        Dim s As Double = 0.0#

        cboTEChangeHeight.Properties.Items.Clear()

        Select Case udtGlobal.iUnits

            Case 0
                s = 0.1
                While s <= 3
                    cboTEChangeHeight.Properties.Items.Add(CStr(Math.Round(s, 1)))
                    s = s + 0.1
                End While
            Case 1
                s = 0.5
                While s <= 7.5
                    cboTEChangeHeight.Properties.Items.Add(CStr(s))
                    s = s + 0.5
                End While

        End Select

    End Sub

    ''' <summary>
    ''' Called only for centimeters. Both branches give the same offsets from 0.3 to 3 and differ
    ''' only in using a comma or a point as the decimal separator, chosen by gbCommaSep.
    ''' </summary>
    Private Sub SetOFDockerForCommaSep()

        If gbCommaSep = True Then
            chkOF0.Text = "0,3"
            chkOF1.Text = "0,6"
            chkOF2.Text = "1"
            chkOF3.Text = "1,3"
            chkOF4.Text = "1,6"
            chkOF5.Text = "2"
            chkOF6.Text = "2,5"
            chkOF7.Text = "3"
            chkSL0.Text = "0,3"
            chkSL1.Text = "0,6"
            chkSL2.Text = "1"
            chkSL3.Text = "1,3"
            chkSL4.Text = "1,6"
            chkSL5.Text = "2"
            chkSL6.Text = "2,5"
            chkSL7.Text = "3"
        Else
            chkSL0.Text = "0.3"
            chkSL1.Text = "0.6"
            chkSL2.Text = "1"
            chkSL3.Text = "1.3"
            chkSL4.Text = "1.6"
            chkSL5.Text = "2"
            chkSL6.Text = "2.5"
            chkSL7.Text = "3"
            chkOF0.Text = "0.3"
            chkOF1.Text = "0.6"
            chkOF2.Text = "1"
            chkOF3.Text = "1.3"
            chkOF4.Text = "1.6"
            chkOF5.Text = "2"
            chkOF6.Text = "2.5"
            chkOF7.Text = "3"
        End If

    End Sub

    ''' <summary>
    ''' Lists every installed font family by name, for the font change on the text tab.
    ''' </summary>
    Private Sub FillFontCombo()

        cboTEChangeFont.Properties.Items.Clear()

        For Each fntFamily As FontFamily In FontFamily.Families

            cboTEChangeFont.Properties.Items.Add(fntFamily.Name)

        Next fntFamily

    End Sub

    ''' <summary>
    ''' Returns True when something is selected; otherwise it shows a message and returns False, and
    ''' the caller should then not go ahead with the operation.
    ''' </summary>
    Function CheckForSelected() As Boolean

        CheckForSelected = True

        If gActiveCAD.IsAnythingSelected = False Then
            sMsg = "Please select objects."
            iResponse = CustomBox(sMsg, 1)
            CheckForSelected = False
        End If

    End Function

#Region "ScaleTab"
    Private Sub optScale(sender As Object, e As EventArgs) Handles optScale1.Click, optScale2.Click

        If bIsLoading = True Then Exit Sub

        Dim iTag As Integer

        ' The Tag of the clicked option is converted to an Integer and becomes the scale direction
        ' that both Apply and Enter pass to ScaleEvent.
        iTag = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
        iScaleDirection = iTag

    End Sub

    Private Sub cmdSZApply_Click(sender As Object, e As EventArgs) Handles cmdSZApply.Click

        Call ScaleEvent(iScaleDirection)

    End Sub

    Private Sub txtSZ0_TextChanged(sender As Object, e As EventArgs) Handles txtSZ0.TextChanged

        If bIsLoading = True Then Exit Sub

        ' With proportional scaling on, each axis box copies the other, so X and Y always get the
        ' same factor.
        If bScaleProportional = True Then txtSZ1.Text = txtSZ0.Text

    End Sub

    Private Sub txtSZ1_TextChanged(sender As Object, e As EventArgs) Handles txtSZ1.TextChanged

        If bIsLoading = True Then Exit Sub
        If bScaleProportional = True Then txtSZ0.Text = txtSZ1.Text

    End Sub

    Private Sub cmdSZUp0_Click(sender As Object, e As EventArgs) Handles cmdSZUp0.Click

        ' CDbl raises an exception if the box is empty or does not hold a number.
        w = CDbl(txtSZ0.Text) + 1
        txtSZ0.Text = CStr(w)
    End Sub

    Private Sub cmdSZDown0_Click(sender As Object, e As EventArgs) Handles cmdSZDown0.Click

        aa = CDbl(txtSZ0.Text)
        ' A step down is skipped only when the value is exactly 0. A value such as 0.5 still drops
        ' by one, to -0.5.
        If aa = 0 Then
        Else
            aa = CDbl(txtSZ0.Text) - 1
        End If
        txtSZ0.Text = CStr(aa)

    End Sub

    Private Sub cmdSZDown1_Click(sender As Object, e As EventArgs) Handles cmdSZDown1.Click

        ab = CDbl(txtSZ1.Text)
        If ab = 0 Then
        Else
            ab = CDbl(txtSZ1.Text) - 1
        End If
        txtSZ1.Text = CStr(ab)

    End Sub

    Private Sub cmdSZ1Up_Click(sender As Object, e As EventArgs) Handles cmdSZUp1.Click

        ac = CDbl(txtSZ1.Text) + 1
        txtSZ1.Text = CStr(ac)

    End Sub

    Private Sub chkSZ_CheckedChanged(sender As Object, e As EventArgs) Handles chkSZ.CheckedChanged

        If bIsLoading = True Then Exit Sub

        ' The choice is kept in the shared flag that Load reads to restore this check box the next
        ' time the panel opens.
        bScaleProportional = chkSZ.Checked

    End Sub
#End Region

#Region "RotateTab"
    Private Sub RAButtons(sender As Object, e As EventArgs) Handles optRA6.Click, optRA5.Click, optRA4.Click, optRA3.Click, optRA2.Click, optRA1.Click, optRA0.Click

        If bIsLoading = True Then Exit Sub

        ' Picking a preset direction enables Apply and stores that preset's Tag for
        ' RotateByAngleEvent.
        cmdRAApply.Enabled = True
        Dim iTag As Integer

        iTag = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
        iRotateDirection = iTag

    End Sub

    Private Sub txtRA_TextChanged(sender As Object, e As EventArgs) Handles txtRA.TextChanged

        If bIsLoading = True Then Exit Sub

        ' Typing a nonzero angle clears all preset options, so the typed angle stands in for a
        ' preset. Empty text or "0" leaves the presets as they are.
        If txtRA.Text <> "" And txtRA.Text <> "0" Then
            cmdRAApply.Enabled = True
            optRA0.Checked = False
            optRA1.Checked = False
            optRA2.Checked = False
            optRA3.Checked = False
            optRA4.Checked = False
            optRA5.Checked = False
            optRA6.Checked = False
        End If

    End Sub

    Private Sub cmdRAApply_Click(sender As Object, e As EventArgs) Handles cmdRAApply.Click
        Call RotateByAngleEvent(iRotateDirection)

    End Sub
#End Region


#Region "FillTab"
    Private Sub cmdFIApply_Click(sender As Object, e As EventArgs) Handles cmdFIApply.Click

        ' The chosen color is kept in the shared FillColor as well as being passed to FillSymbol.
        FillColor = cboFIColorEdit.Color

        Call FillSymbol(FillColor)

    End Sub
#End Region

#Region "SelectTab"
    Private Sub cmdSEApply_Click(sender As Object, e As EventArgs) Handles cmdSEApply.Click
        Call SelectionEvent()

    End Sub

    Private Sub cmdSEButtons(sender As Object, e As EventArgs) Handles cmdSE0.Click, cmdSE1.Click, cmdSE2.Click, cmdSE3.Click

        If bIsLoading = True Then Exit Sub

        Dim btn As DevExpress.XtraEditors.CheckButton

        btn = CType(sender, DevExpress.XtraEditors.CheckButton)

        If Not btn Is Nothing Then

            ' Tag 0 selects everything at once. Tags 1 to 3 only switch on an interactive
            ' selection tool, and the user then picks objects in the drawing. All four cases set
            ' gbDockerSelect.
            Select Case CInt(btn.Tag)
                Case 0 'painter
                    gActiveCAD.SelectAll()
                Case 1 'crossing box
                    gActiveCAD.SelectCrossingTool()
                Case 2 'window
                    gActiveCAD.SelectWindowTool()
                Case 3 'ruled
                    gActiveCAD.SelectAdjoiningTool()
            End Select

            gbDockerSelect = True

        End If

    End Sub

#End Region

#Region "ChangeTextTab"
    Private Sub cmdTEChangeApply_Click(sender As Object, e As EventArgs) Handles cmdTEChangeApply.Click

        Call TextChangeEvent()

    End Sub

    Private Sub cboTEChangeFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTEChangeFont.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The font name is trimmed and stored in the shared text settings; nothing in the drawing
        ' changes until Apply or Enter runs TextChangeEvent.
        udtText.FontName = Trim(cboTEChangeFont.Text)

    End Sub

#End Region

#Region "CopyTab"
    Private Sub cmdCOApply_Click(sender As Object, e As EventArgs) Handles cmdCOApply.Click
        Call CopyObjectsEvent()
    End Sub
#End Region

#Region "JoinTab"
    Private Sub cboOFColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles cboOFColorEdit.EditValueChanged
        iOFColor = CType(cboOFColorEdit.EditValue, Color)
        ' The RGB test is needed because Color equality also compares the color's name, so
        ' Color.FromArgb(255,255,255) is not equal to Color.White. Writing black back to the
        ' editor raises this event again, and that second call passes the test.
        If iOFColor = Color.White Or (iOFColor.R = 255 And iOFColor.G = 255 And iOFColor.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", 1)
            iOFColor = Color.Black
            cboOFColorEdit.EditValue = Color.Black
        End If
    End Sub

    Private Sub cboOFType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOFType.SelectedIndexChanged

        If bIsLoading = False Then

            bChangeType = True

            Select Case cboOFType.SelectedIndex
                Case 0 'stitching
                    iOFLayer = 14
                    iOFColor = colSewLines
                Case 1 'boundary
                    iOFLayer = 1
                    iOFColor = colBoundary
                Case 2 ' internal line
                    iOFLayer = 8
                    iOFColor = colInternalLine
                Case 3 ' internal lyr
                    iOFLayer = 11
                    iOFColor = colInternalCutOut
                Case 4 'dart leg
                    iOFLayer = 40
                    iOFColor = colDartLeg
                Case 5 'grain line
                    iOFLayer = 7
                    iOFColor = colGrainLine
                Case 6 'mirror
                    iOFLayer = 6
                    iOFColor = colMirror
                Case 7 ' grading
                    iOFLayer = 5
                    iOFColor = colGradeLine
                Case 8 ' stripe
                    iOFLayer = 9
                    iOFColor = colStripeLine
                Case 9 'plaid
                    iOFLayer = 10
                    iOFColor = colPlaidLine
                Case 10 'construct
                    iOFLayer = 49
                    iOFColor = colMirror
                Case 11 'bias grain
                    iOFLayer = 17
                    iOFColor = colBiasGrainline
            End Select

        End If

        ' Setting the editor runs its EditValueChanged handler, so a color chosen here also passes
        ' the white check.
        cboOFColorEdit.EditValue = iOFColor

    End Sub
#End Region

#Region "LocatePointTab"
    Private Sub optLPButtons(sender As Object, e As EventArgs) Handles optLP1.Click, optLP0.Click

        If bIsLoading = True Then Exit Sub

        ' Only one of the two locate-point inputs is enabled at a time, and focus moves to it. The
        ' mode is stored in iLocatePointType for Apply.
        Select Case CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
            Case 0
                optLP0.Checked = True
                txtLP0.Enabled = True
                txtLP1.Enabled = False
                iLocatePointType = 0
                txtLP0.Focus()
            Case 1
                optLP1.Checked = True
                txtLP0.Enabled = False
                txtLP1.Enabled = True
                iLocatePointType = 1
                txtLP1.Focus()
        End Select


    End Sub

    Private Sub cmdLPApply_Click(sender As Object, e As EventArgs) Handles cmdLPApply.Click
        LocatePointsEvent(iLocatePointType)
    End Sub
#End Region

#Region "ConstructVHTab"
    Private Sub optSVButtons(sender As Object, e As EventArgs) Handles optSV1.Click, optSV0.Click

        If bIsLoading = True Then Exit Sub

        Dim iTag As Integer

        iTag = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
        ' The option's Tag becomes the shared slash direction, which the construct tool's code
        ' reads.
        iSlashDirection = iTag

    End Sub
#End Region

#Region "TurnLayersOnOff"
    Private Sub FPButtons_CheckedChanged(sender As Object, e As EventArgs) Handles chkFP0.CheckedChanged, chkFP1.CheckedChanged, chkFP10.CheckedChanged, chkFP11.CheckedChanged, chkFP12.CheckedChanged, chkFP13.CheckedChanged, chkFP14.CheckedChanged, chkFP2.CheckedChanged, chkFP3.CheckedChanged, chkFP4.CheckedChanged, chkFP5.CheckedChanged, chkFP6.CheckedChanged, chkFP7.CheckedChanged, chkFP8.CheckedChanged, chkFP9.CheckedChanged

        If bIsLoading = True Then Exit Sub

        ' Each check box switches the display of one layer number; grain switches layers 7 and 17
        ' together. After each change, layer display is turned on for symbol definitions and the
        ' drawing is redrawn, so the effect shows at once.
        Select Case CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
            Case 0 'boundary
                gActiveCAD.SetLayerDisplay(1, chkFP0.Checked)
            Case 1 'sewlines
                gActiveCAD.SetLayerDisplay(14, chkFP1.Checked)
            Case 2 'internal
                gActiveCAD.SetLayerDisplay(8, chkFP2.Checked)
            Case 3 'cutout
                gActiveCAD.SetLayerDisplay(11, chkFP3.Checked)
            Case 4 'darts
                gActiveCAD.SetLayerDisplay(40, chkFP4.Checked)
            Case 5 'grain
                gActiveCAD.SetLayerDisplay(7, chkFP5.Checked)
                gActiveCAD.SetLayerDisplay(17, chkFP5.Checked)
            Case 6 'mirror
                gActiveCAD.SetLayerDisplay(49, chkFP6.Checked)
            Case 7 'measure
                gActiveCAD.SetLayerDisplay(4, chkFP7.Checked)
            Case 8 'naps
                gActiveCAD.SetLayerDisplay(15, chkFP8.Checked)
            Case 9 'stripe
                gActiveCAD.SetLayerDisplay(13, chkFP9.Checked)
            Case 10 'plaid
                gActiveCAD.SetLayerDisplay(16, chkFP10.Checked)
            Case 11 'grading
                gActiveCAD.SetLayerDisplay(5, chkFP11.Checked)
            Case 12 'notches
                gActiveCAD.SetLayerDisplay(9, chkFP12.Checked)
            Case 13 'mark1
                gActiveCAD.SetLayerDisplay(10, chkFP13.Checked)
            Case 14 'pattern
                gActiveCAD.SetLayerDisplay(6, chkFP14.Checked)
        End Select

        gActiveCAD.SetLayerDisplayInSymDefs(True)
        gActiveCAD.RedrawTool()

    End Sub

    Private Sub cmdFPApply_Click(sender As Object, e As EventArgs) Handles cmdFPApply.Click

        If bIsLoading = True Then Exit Sub

        ' Before closing, layers 0 to 100 are all shown again, layer display in symbol definitions
        ' is turned off and the drawing is redrawn. This undoes whatever the per-layer check boxes
        ' hid.
        Me.Hide()

        For iTemp% = 0 To 100
            gActiveCAD.SetLayerDisplay(iTemp, True)
        Next iTemp

        gActiveCAD.SetLayerDisplayInSymDefs(False)
        gActiveCAD.RedrawTool()

        Call CloseDocker()

    End Sub

    Private Sub cmdFTApply_Click(sender As Object, e As EventArgs) Handles cmdFTApply.Click

        If bIsLoading = True Then Exit Sub

        ' Does the same as cmdFPApply_Click: shows layers 0 to 100, turns off layer display in
        ' symbol definitions, redraws and closes the panel.
        Me.Hide()

        For iTemp% = 0 To 100
            gActiveCAD.SetLayerDisplay(iTemp, True)
        Next iTemp

        gActiveCAD.SetLayerDisplayInSymDefs(False)
        gActiveCAD.RedrawTool()

        Call CloseDocker()

    End Sub

#End Region

End Class
