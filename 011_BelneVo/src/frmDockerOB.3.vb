' Handles the keys, buttons and editors of a docker form's tabs. Enter runs the action for the
' visible selection frame or for the current user tool, and Escape restores the selection tool and
' disposes the form. Most handlers copy control values into shared fields such as iCHWidth,
' iNTType, iRefLine, TempColor and the change flags, and the apply buttons pass those fields to
' the matching event routine. The options tab loads per-kind defaults from objCameo into the Temp
' fields and later writes them back. Handlers that check bIsLoading ignore changes made while the
' form is filling its controls, so the shared fields keep their values.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports BelneVo.modStructures

Imports DevExpress.XtraEditors
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'Notches
    'Ref lines

    Private Sub frmDocker_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Me.KeyPress

        Select Case e.KeyChar

            Case Microsoft.VisualBasic.ChrW(13)

                'enter pressed (apply command, depending on what is visible)

                'first see if Selection tab has focus, because it doesn't need to be visible/activated
                If fraSE.Visible Then

                    ' When fraSE is visible, Enter always runs the selection command whatever tool
                    ' is current; the tool-specific branches below run only when that frame is
                    ' hidden.
                    SelectionEvent()

                Else

                    'this is where an enter would activate any other tab
                    Select Case glCurrUserTool

                        ' The colour is read from the editor on every Enter here, even when
                        ' bChangeColor is False, whereas CHApply reads it only when that flag is
                        ' set.
                        Case 2032 'chamfer

                            iCHColor = cboCHColorEdit.Color
                            ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)

                        Case g_Tool_USER_NOTCH

                            NotchesEvent(iNTType)

                        Case 2164 'properties

                            PropertiesEvent(sType, TempType, TempColor, TempWidth, TempStyle)

                        ' Enter does nothing for tools 2228, g_Tool_USER_PATTERN_MODIFIY, 2260 and
                        ' any tool not listed.
                        Case 2228

                        Case g_Tool_USER_PATTERN_MODIFIY

                        Case 2260

                        Case Else

                    End Select
                End If

            Case Microsoft.VisualBasic.ChrW(27)

                'escape pressed (close this form)

                'put the tool back to selection tool
                gActiveCAD.SelectionTool()

                ' Clears the command label before the form is disposed, so no stale command text
                ' remains.
                lblCmd.Text = ""

                ' Dispose closes the form and releases it, so nothing after this line in the
                ' handler may touch its controls.
                Dispose()

        End Select

    End Sub

    ''' <summary>
    ''' Moves the caret into the first input box of the tool's tab as soon as the form appears, so
    ''' typing goes straight there.
    ''' </summary>
    Private Sub frmDocker_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        'focus necessities
        Select Case glCurrUserTool

            Case g_Tool_USER_PATTERN_MODIFIY

                txtPatternName.Focus()

            Case g_Tool_USER_NOTCH

                txtNTDepth.Focus()

            Case Else

        End Select

    End Sub

#Region "SELECTION"

    ''' <summary>
    ''' Returns True when the CAD has a selection; otherwise it shows a one-button message and
    ''' returns False. It also overwrites the shared sMsg and iResponse.
    ''' </summary>
    Public Function CheckForSelected() As Boolean

        CheckForSelected = True

        If gActiveCAD.IsAnythingSelected = False Then

            sMsg = "Please select objects."
            iResponse = CustomBox(sMsg, 1)
            CheckForSelected = False

        End If
    End Function

#End Region

#Region "CHAMFER"

    Private Sub CHWidthButtons(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chbtnCHWidth0.Click, chbtnCHWidth1.Click, chbtnCHWidth2.Click, chbtnCHWidth3.Click, chbtnCHWidth4.Click

        ' Skipped while loading, so setting the buttons in code does not overwrite iCHWidth.
        If bIsLoading Then Return

        Dim Obj As DevExpress.XtraEditors.CheckButton
        Obj = sender
        ' Tag is converted implicitly to the width value under Option Strict Off, so each button's
        ' Tag must hold a number.
        If Obj IsNot Nothing Then iCHWidth = Obj.Tag

    End Sub

    Private Sub chkCHStyle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chkCHType.CheckedChanged, chkCHWidth.CheckedChanged, chkCHStyle.CheckedChanged, chkCHColor.CheckedChanged

        ' All four flags are recomputed whichever box changed, so each flag always matches its box
        ' and the Enabled state of its editor.
        If bIsLoading Then Return

        bChangeColor = chkCHColor.Checked
        cboCHColorEdit.Enabled = bChangeColor

        bChangeStyle = chkCHStyle.Checked
        cboCHStyle.Enabled = bChangeStyle

        bChangeType = chkCHType.Checked
        cboCHType.Enabled = bChangeType

        bChangeWidth = chkCHWidth.Checked
        chbtnCHWidth0.Enabled = bChangeWidth
        chbtnCHWidth1.Enabled = bChangeWidth
        chbtnCHWidth2.Enabled = bChangeWidth
        chbtnCHWidth3.Enabled = bChangeWidth
        chbtnCHWidth4.Enabled = bChangeWidth

    End Sub

    Private Sub CHApply(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCHApply.Click

        ' The colour editor is read only when the colour flag is on. The flags go along with the
        ' values, so the callee receives both what to change and the new settings.
        If bChangeColor Then iCHColor = cboCHColorEdit.Color

        ChangePropertiesEvent(iCHWidth, iCHStyle, iCHLayer, iCHColor, bChangeColor, bChangeWidth, bChangeStyle, bChangeType)

    End Sub

    Private Sub cboCHStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboCHStyle.SelectedIndexChanged

        If bIsLoading Then Return

        Dim iIndex As Integer
        iIndex = cboCHStyle.SelectedIndex

        ' LineStyleArray converts the combo position into a line-style code, so the combo's item
        ' order must match that array.
        iCHStyle = LineStyleArray(iIndex)

    End Sub

    Private Sub cboCHColorEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboCHColorEdit.EditValueChanged

        ' EditValue is converted to a Color implicitly. The RGB test below also catches white
        ' built with FromArgb, which Color equality does not match against the named Color.White,
        ' and it ignores alpha.
        iCHColor = cboCHColorEdit.EditValue

        'if white selected, save that and return to black
        If iCHColor = System.Drawing.Color.White Or _
            (iCHColor.R = 255 And iCHColor.G = 255 And iCHColor.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", 1)
            iCHColor = System.Drawing.Color.Black
            ' Setting EditValue fires this handler again with black, which passes the test, so the
            ' reset does not loop.
            cboCHColorEdit.EditValue = System.Drawing.Color.Black
        End If

    End Sub

    Private Sub cboCHType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboCHType.SelectedIndexChanged

        If Not bIsLoading Then

            ' Picking a type turns on bChangeType even if chkCHType is not ticked.
            bChangeType = True

            Dim iIndex As Integer
            iIndex = cboCHType.SelectedIndex

            'type matches (in the tag) the index - these are actually layers
            'retrieve its default color

            Select Case iIndex

                ' Each index sets a layer and that layer's default colour; for example index 4
                ' gives layer 40 with colDartLeg.
                Case 0 'sewlines

                    iCHLayer = g_iLayer_SEWLN
                    iCHColor = colSewLines

                Case 1 'edges

                    iCHLayer = g_iLayer_CUTLN
                    iCHColor = colBoundary

                Case 2 'internal lines

                    iCHLayer = 8
                    iCHColor = colInternalLine

                Case 3 'cutouts

                    iCHLayer = 11
                    iCHColor = colInternalCutOut

                Case 4 'darts

                    iCHLayer = 40
                    iCHColor = colDartLeg

                Case 5 'grainlines

                    iCHLayer = 7
                    iCHColor = colGrainLine

                Case 6 'foldlines

                    iCHLayer = 6
                    iCHColor = colMirror

                Case 7 'grade lines

                    iCHLayer = 5
                    iCHColor = colGradeLine

                Case 8 'stripelines

                    iCHLayer = 9
                    iCHColor = colStripeLine

                Case 9 'plaidline

                    iCHLayer = 10
                    iCHColor = colPlaidLine

                Case 10

                    iCHLayer = 49
                    iCHColor = colPleats

                Case 11

                    iCHLayer = 17
                    iCHColor = colBiasGrainline

                ' Indexes outside 0 to 11 leave iCHLayer and iCHColor unchanged.
                Case Else

            End Select

        End If

        ' Runs even while loading. A fully transparent zero colour becomes black, and writing
        ' EditValue fires cboCHColorEdit_EditValueChanged, which has no loading guard and copies
        ' the value back into iCHColor.
        If iCHColor = System.Drawing.Color.FromArgb(0, 0, 0, 0) Then iCHColor = System.Drawing.Color.Black

        cboCHColorEdit.EditValue = iCHColor

    End Sub

#End Region

#Region "NOTCH"

    Private Sub optNTButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        optNT0.Click, optNT1.Click, optNT2.Click, optNT3.Click, optNT4.Click

        If bIsLoading Then Return

        Dim Obj As DevExpress.XtraEditors.CheckEdit
        Obj = sender
        ' The clicked option's Tag becomes the notch type; type 0 disables the width box and every
        ' other type enables it.
        iNTType = Obj.Tag

        Select Case iNTType

            Case 0

                txtNTWidth.Enabled = False

            Case Else

                txtNTWidth.Enabled = True

        End Select

    End Sub

    Private Sub cmdNTApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNTApply.Click

        ' Rotation is offered only after notches have been applied at least once while the form is
        ' open.
        cmdNTRotate.Enabled = True

        NotchesEvent(iNTType)

    End Sub

    Private Sub btnNTPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try

            Dim dDist As Double
            ' Converts the copied length by udtGlobal.dUnits and rounds to RoundUnits decimals;
            ' for example 1.23456 with dUnits 10 and RoundUnits 2 gives 12.3456, then 12.35. Text
            ' that will not convert throws, and the error is logged without a dialog.
            dDist = txtCopyLength.EditValue
            dDist = Math.Round(dDist * udtGlobal.dUnits, udtGlobal.RoundUnits)

            txtNTDist.Text = dDist.ToString

        Catch ex As Exception

            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Private Sub cmdNTRotate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNTRotate.Click

        Dim lObjID As Int64
        Dim lObjKind As Int64
        Dim fAngle As Double
        Dim bb As Boolean

        Dim lFirst As Int64 = -1

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select notches to flip."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' The FirstSelected result replaces the First result, so the loop starts from the
            ' first selected object.
            bb = gActiveCAD.First(lFirst)
            bb = gActiveCAD.FirstSelected(lFirst)

            While bb = True

                lObjID = lFirst 'save the id to work on to lObjID
                lObjKind = gActiveCAD.GetKind(lObjID) 'check what kind of obj it is - only rotate notches NOT text

                ' Only symbol objects turn; other selected kinds are skipped. Adding pi flips a
                ' notch, a second flip restores its look, and the stored angle is not wrapped, so
                ' it grows by pi on each flip.
                If lObjKind = g_lKindSym Then
                    fAngle = gActiveCAD.GetSymAngle(lObjID)
                    fAngle = fAngle + DEG2RAD(180)
                    bb = gActiveCAD.SetSymAngle(lObjID, fAngle)
                End If
                ' NextSelected moves lFirst to the next selected id and returns False after the
                ' last one, which ends the loop; the SetSymAngle result is discarded here.
                bb = gActiveCAD.NextSelected(lFirst)

            End While

            ' One redraw after all angles are set, instead of one per object.
            gActiveCAD.RedrawTool()

        Catch ex As Exception

            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

#End Region

#Region "REFERENCE LINE"

    Private Sub RLButtons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        optRL0.Click, optRL1.Click, optRL2.Click

        If bIsLoading Then Return

        Dim Obj As DevExpress.XtraEditors.CheckEdit
        Obj = sender
        ' Stores the clicked option's Tag; iRefLine keeps its previous value until an option is
        ' clicked.
        iRefLine = Obj.Tag

    End Sub

    Private Sub cmdRLApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRLApply.Click
        ReferenceLinesEvent(iRefLine)
    End Sub

#End Region

#Region "SELECTION"

    Private Sub cmdSEButtons(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdSE0.Click, cmdSE1.Click, cmdSE2.Click, cmdSE3.Click

        If bIsLoading Then Return

        Dim Obj As DevExpress.XtraEditors.CheckButton
        Obj = sender
        If Obj IsNot Nothing Then

            ' The Tag picks the selection command: 0 selects all, 1 to 3 start a crossing, window
            ' or adjoining selection tool.
            Select Case CInt(Obj.Tag)

                Case 0

                    gActiveCAD.SelectAll()

                Case 1

                    gActiveCAD.SelectCrossingTool()

                Case 2

                    gActiveCAD.SelectWindowTool()

                Case 3

                    gActiveCAD.SelectAdjoiningTool()

                Case Else

            End Select

            ' Set for any button that reaches here, including tags outside 0 to 3.
            gbDockerSelect = True

        End If

    End Sub

    'SELECTION
    Private Sub cmdSEApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSEApply.Click

        SelectionEvent()

    End Sub

#End Region

#Region "OPTIONS  PROPERTIES SETTINGS"

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboType.SelectedIndexChanged

        ' sType comes from the combo text, so the Case strings must match the item captions
        ' exactly. chkOPDefaults is enabled only for Sew Lines and Cut Lines, and only those two
        ' set TempType, so other kinds keep the previous TempType.
        Dim TempStyleIndex As Integer = 0

        If bIsLoading Then Return

        sType = cboType.Text

        chkOPDefaults.Enabled = False

        Select Case sType

            Case "Sew Lines"

                TempType = g_iLayer_SEWLN
                TempColor = objCameo.SEColor
                TempWidth = objCameo.SEWidth
                TempStyle = objCameo.SEStyle
                chkOPDefaults.Enabled = True

            Case "Cut Lines"

                TempType = g_iLayer_CUTLN
                TempColor = objCameo.CEColor
                TempWidth = objCameo.CEWidth
                TempStyle = objCameo.CEStyle
                chkOPDefaults.Enabled = True

            Case "Internal Lines"

                TempColor = objCameo.IEColor
                TempWidth = objCameo.IEWidth
                TempStyle = objCameo.IEStyle

            Case "Cut Outs"

                TempColor = objCameo.COColor
                TempWidth = objCameo.COWidth
                TempStyle = objCameo.COStyle

            Case "Dart Legs"

                TempColor = objCameo.DEColor
                TempWidth = objCameo.DEWidth
                TempStyle = objCameo.DEStyle

            Case "Grainlines"

                TempColor = objCameo.GEColor
                TempWidth = objCameo.GEWidth
                TempStyle = objCameo.GEStyle

            Case "Mirror Lines"

                TempColor = objCameo.FEColor
                TempWidth = objCameo.FEWidth
                TempStyle = objCameo.FEStyle

            Case "Grade Ref Lines"

                TempColor = objCameo.GRColor
                TempWidth = objCameo.GRWidth
                TempStyle = objCameo.GRStyle

            ' Notches, Drill Holes and Symbols set no style, so TempStyle keeps the previous
            ' kind's value. Mirror Lines and Foldlines both read the FE properties, and unknown
            ' text falls back to the sew-line values.
            Case "Notches"

                TempColor = objCameo.NEColor
                TempWidth = objCameo.NEWidth

            Case "Drill Holes"

                TempColor = objCameo.DHColor
                TempWidth = objCameo.DHWidth

            Case "Symbols"

                TempColor = objCameo.SYColor
                TempWidth = objCameo.SYWidth

            Case "Stripe Lines"

                TempColor = objCameo.STColor
                TempWidth = objCameo.STWidth
                TempStyle = objCameo.STStyle

            Case "Plaid Lines"

                TempColor = objCameo.PLColor
                TempWidth = objCameo.PLWidth
                TempStyle = objCameo.PLStyle

            Case "Foldlines"

                TempColor = objCameo.FEColor
                TempWidth = objCameo.FEWidth
                TempStyle = objCameo.FEStyle

            Case Else

                TempColor = objCameo.SEColor
                TempWidth = objCameo.SEWidth
                TempStyle = objCameo.SEStyle

        End Select

        ' Converts the stored style code back to a combo position; for example code 41 gives index
        ' 3, and codes not listed leave index 0.
        Select Case TempStyle

            Case 0

                TempStyleIndex = 0

            Case g_iTYPE_DASHED '18

                TempStyleIndex = 1

            Case g_iTYPE_Dot_Dash2 '38

                TempStyleIndex = 2

            Case g_iTYPE_DASHED_2X2 '41

                TempStyleIndex = 3

            Case g_iTYPE_DASHED_4X4 '44

                TempStyleIndex = 4

            Case g_iTYPE_Dash_Dot '47

                TempStyleIndex = 5

            Case g_iTYPE_OVERSEW '37

                TempStyleIndex = 6

            Case 26

                TempStyleIndex = 7

        End Select

        ' A fully transparent zero colour is shown as black.
        If TempColor = System.Drawing.Color.FromArgb(0, 0, 0, 0) Then TempColor = System.Drawing.Color.Black

        cboColorEdit.Color = TempColor
        ' Because loading is not flagged here, setting cboStyle fires its handler, which stores
        ' the style code for the chosen position back into TempStyle.
        cboStyle.SelectedIndex = TempStyleIndex

        ' Widths outside 0 to 4 leave the width buttons as they were.
        Select Case TempWidth

            Case 0

                btnWidth0.Checked = True

            Case 1

                btnWidth1.Checked = True

            Case 2

                btnWidth2.Checked = True

            Case 3

                btnWidth3.Checked = True

            Case 4

                btnWidth4.Checked = True

        End Select

    End Sub

    Private Sub cboColorEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboColorEdit.EditValueChanged

        ' Same white check as the other colour editor, but it writes TempColor for the options
        ' tab.
        TempColor = cboColorEdit.EditValue

        'if white selected, save that and return to black
        If TempColor = System.Drawing.Color.White Or (TempColor.R = 255 And TempColor.G = 255 And TempColor.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", 1)
            TempColor = System.Drawing.Color.Black
            cboColorEdit.EditValue = System.Drawing.Color.Black
        End If

    End Sub

    Private Sub btnWidth(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnWidth0.CheckedChanged, btnWidth1.CheckedChanged, btnWidth2.CheckedChanged, _
        btnWidth3.CheckedChanged, btnWidth4.CheckedChanged

        ' Bound to CheckedChanged rather than Click, so setting Checked in code, as the type and
        ' reset handlers do, also updates TempWidth from the Tag.
        If bIsLoading Then Return

        Dim Obj As DevExpress.XtraEditors.CheckButton
        Obj = sender
        If Obj IsNot Nothing Then TempWidth = Obj.Tag

    End Sub

    Private Sub cboStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cboStyle.SelectedIndexChanged

        If bIsLoading Then Return

        Dim iIndex As Integer
        iIndex = cboStyle.SelectedIndex

        ' Uses the same index-to-code table as the other style combo.
        TempStyle = LineStyleArray(iIndex)

    End Sub

    ''' <summary>
    ''' Writes the Temp values into the objCameo properties for the current sType. Mirror Lines and
    ''' Foldlines share the FE properties, and an unknown sType writes nothing but still saves and
    ''' shows the message.
    ''' </summary>
    Private Sub btnOPApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOPApply.Click

        Select Case sType

            Case "Sew Lines"

                objCameo.SEColor = TempColor
                objCameo.SEWidth = TempWidth
                objCameo.SEStyle = TempStyle

            Case "Cut Lines"

                objCameo.CEColor = TempColor
                objCameo.CEWidth = TempWidth
                objCameo.CEStyle = TempStyle

            Case "Internal Lines"

                objCameo.IEColor = TempColor
                objCameo.IEWidth = TempWidth
                objCameo.IEStyle = TempStyle

            Case "Cut Outs"

                objCameo.COColor = TempColor
                objCameo.COWidth = TempWidth
                objCameo.COStyle = TempStyle

            Case "Dart Legs"

                objCameo.DEColor = TempColor
                objCameo.DEWidth = TempWidth
                objCameo.DEStyle = TempStyle

            Case "Grainlines"

                objCameo.GEColor = TempColor
                objCameo.GEWidth = TempWidth
                objCameo.GEStyle = TempStyle

            Case "Grade Ref Lines"

                objCameo.GRColor = TempColor
                objCameo.GRWidth = TempWidth
                objCameo.GRStyle = TempStyle

            Case "Notches"

                objCameo.NEColor = TempColor
                objCameo.NEWidth = TempWidth

            Case "Drill Holes"

                objCameo.DHColor = TempColor
                objCameo.DHWidth = TempWidth

            Case "Symbols"

                objCameo.SYColor = TempColor
                objCameo.SYWidth = TempWidth

            Case "Foldlines"

                objCameo.FEColor = TempColor
                objCameo.FEWidth = TempWidth
                objCameo.FEStyle = TempStyle

            Case "Mirror Lines"

                objCameo.FEColor = TempColor
                objCameo.FEWidth = TempWidth
                objCameo.FEStyle = TempStyle

            Case "Stripe Lines" 'added 8/29/13

                objCameo.STColor = TempColor
                objCameo.STWidth = TempWidth
                objCameo.STStyle = TempStyle

            Case "Plaid Lines"

                objCameo.PLColor = TempColor
                objCameo.PLWidth = TempWidth
                objCameo.PLStyle = TempStyle

            Case Else

        End Select

        'If user selects LoadDefaults (set in options) then ask if want to set current color/width/style for that type as default
        If chkOPDefaults.Checked Then PropertiesEvent(sType, TempType, TempColor, TempWidth, TempStyle)

        'changed to update without asking 3/17/09 - previous: ask if want to save new settings (for user tool) before updating
        UpdateMTFSettings()

        ' The confirmation is shown for every sType, including ones that matched no case.
        sMsg = "Settings have been saved for " & sType & "."
        iResponse = CustomBox(sMsg, 1)

    End Sub

    Private Sub btnOPReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOPReset.Click

        sMsg = "This command cannot be undone.  Reset to factory settings?"
        ' Message type 2 asks for confirmation, and only a response of 2 continues with the reset.
        iResponse = CustomBox(sMsg, 2)

        Try

            If iResponse = 2 Then

                ' Setting the type fires cboType_SelectedIndexChanged unless loading, which
                ' reloads the colour, style and width controls from objCameo for that kind before
                ' the two lines below.
                cboType.SelectedIndex = Obj.Type
                ' Obj.Color and the style from GetLineStyle overwrite whatever the type change
                ' just loaded.
                cboColorEdit.Color = Obj.Color
                cboStyle.SelectedIndex = GetLineStyle()

                Select Case Obj.Width

                    Case 0

                        btnWidth0.Checked = True

                    Case 1

                        btnWidth1.Checked = True

                    Case 2

                        btnWidth2.Checked = True

                    Case 3

                        btnWidth3.Checked = True

                    Case 4

                        btnWidth4.Checked = True

                End Select

                'set global properties (description, color, and style)
                gActiveCAD.SetLayer(-1, Obj.Layer)
                ' The CAD line width is Obj.Width plus one, so a stored width of 0 becomes 1 in
                ' the CAD, while the sb controls below get the raw value.
                gActiveCAD.SetColor(-1, Obj.Color)
                gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
                gActiveCAD.SetLineType(-1, Obj.Style)

                'changed 1/29/08: now changes property box as well as global properties
                sbcboType.EditValue = sType
                sbColorEdit.EditValue = Obj.Color
                sbcboWidth.EditValue = Obj.Width
                ' The status-bar style editor gets the ricboStyle item at the index from
                ' GetLineStyle rather than a style code.
                sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle)

            End If

        Catch ex As Exception

            ' Any failure during the reset is logged without showing a dialog.
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

#End Region

End Class
