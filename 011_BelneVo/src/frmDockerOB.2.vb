' Builds and runs a floating docker panel whose contents depend on the CAD tool currently active.
' On load it shows only the controls for the tool in glCurrUserTool, fills them from the shared
' Obj record and the active CAD's line-type descriptions, and restores the saved window position.
' Pressing Escape cancels the CAD command and closes the form. Closing always routes through
' FormClosing, which hands off to modSYSCADMouseEvents.CloseDocker.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010.Views.Widget
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010

Imports CADEngineCameo.NET.CadEngineCameoAPI
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Office.History

Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs for every close, including the one triggered by Escape in the KeyDown handler.
    ''' </summary>
    Private Sub frmDockerOB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        modSYSCADMouseEvents.CloseDocker()
    End Sub

    Private Sub frmDockerOB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag is raised before the Try so it stays True for the whole setup. Finally clears
        ' it even when an exception is caught.
        bIsLoading = True
        Try
            gbShowDocker = True
            bIsLoading = True
            ' The form is hidden and layout is suspended while controls are filled. ResumeLayout
            ' and Show sit at the end of the Try, so they run only when every step before them
            ' succeeds.
            Me.Hide()
            Me.SuspendLayout()

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True

            ' A saved point of (0,0) is treated as "no saved position". A saved X within 200
            ' pixels of the display's right edge also centers the form: with a width of 1920, X =
            ' 1800 exceeds 1720 and centers, while X = 1500 is restored. Y is not range-checked.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                If udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                    Me.StartPosition = FormStartPosition.CenterScreen
                Else
                    Me.Location = udtFormSettings.formDockerPt
                End If
            End If

            ' -1 and Nothing mark these values and the selection filter as "not set yet", so later
            ' code can tell a real choice from the initial state.
            iCHStyle = -1        'INITIALIZE
            iCHWidth = -1        'INITIALIZE
            iCHLayer = -1        'INITIALIZE
            iCHColor = Nothing  'INITIALIZE

            SelFilter.Kind = -1
            SelFilter.Layer = -1
            SelFilter.Color = Nothing
            SelFilter.Style = -1
            SelFilter.Width = -1

            chkYP.Checked = bScaleProportional


            ' Each case fills only the controls of its own tool's panel. Tool 1056 and any
            ' unlisted value leave the controls untouched.
            Select Case glCurrUserTool
                Case 1056
                    ''DO NOTHING

                Case 2164
                    ' Entry 0 is a plain underline entry, followed by seven descriptions fetched
                    ' from the CAD engine. GetLineStyle's result is used directly as the index, so
                    ' this order must match its numbering.
                    cboStyle.Properties.Items.Clear()
                    cboStyle.Properties.Items.Add("_____________________________")
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37L))
                    cboStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26L))

                    cboColorEdit.Color = Obj.Color

                    cboStyle.SelectedIndex = GetLineStyle()

                    ' Obj.Type is used as a list index, and sType then keeps the text shown for
                    ' that index.
                    cboType.SelectedIndex = Obj.Type
                    sType = cboType.Text

                    ' Only widths 0 to 4 have a button. Any other width leaves every width button
                    ' unchecked.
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

                Case 2032

                    Select Case Obj.Width
                        Case 0
                            chbtnCHWidth0.Checked = True
                        Case 1
                            chbtnCHWidth1.Checked = True
                        Case 2
                            chbtnCHWidth2.Checked = True
                        Case 3
                            chbtnCHWidth3.Checked = True
                        Case 4
                            chbtnCHWidth4.Checked = True
                    End Select

                    cboCHStyle.Properties.Items.Add("_____________________________")
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37L))
                    cboCHStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26L))

                    ' Uses the same list layout as the style list of tool 2164, so the same index
                    ' rule applies.
                    cboCHStyle.SelectedIndex = GetLineStyle()
                    cboCHType.SelectedIndex = Obj.Type

                    cboCHColorEdit.Color = Obj.Color
                    ' Replaces the -1 placeholder set above with the layer derived from the
                    ' object's type.
                    iCHLayer = GetLayerFromType()

                Case 2150
                    cboNTColorEdit.Color = Obj.Color
                    ' Apply starts enabled and Rotate disabled. iNTType is reset to -1 so no type
                    ' counts as chosen.
                    cmdNTApply.Enabled = True
                    cmdNTRotate.Enabled = False
                    iNTType = -1

                Case 2162
                    SetObjectManager()
                Case 2182
                    cboPSColorEdit.Color = Obj.Color
                Case 2214

                    ' The list is filled here, but no item is selected for this tool.
                    cboSFStyle.Properties.Items.Add("_____________________________")
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(18L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(38L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(41L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(44L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(47L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(37L))
                    cboSFStyle.Properties.Items.Add(gActiveCAD.GetLineTypeDescription(26L))


                Case 1073
                    LoadSizeManager()
            End Select


            Me.ResumeLayout()
            Me.Show()
        Catch ex As Exception
            ' Load errors are logged under this method's name without showing a dialog.
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try


    End Sub

    Private Sub frmDocker_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Tool 2150 first aborts its running operation. Then every tool clears the command, aborts
        ' the tool, drops the selection, redraws and returns to the selection tool before the
        ' panel closes.
        If e.KeyData = Keys.Escape Then
            Select Case glCurrUserTool
                Case 2150
                    gActiveCAD.AbortOperation()
            End Select
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SelectionTool()

            lblCmd.Text = ""
            ' The panel is closed, not hidden, so it is built again next time it opens.
            Me.Close()
        End If
    End Sub

End Class
