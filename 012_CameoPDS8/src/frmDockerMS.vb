' Drives a small always-on-top CAD tool window: on load it applies the global skin, restores its
' saved screen position and raises a loading flag that mutes the selection-mode buttons until
' setup ends. Key presses and buttons forward to the active drawing in gActiveCAD, either running
' UnAlignEvent or switching between object, crossing and window selection. Two copy buttons reuse
' one edit box, relabelling it and refilling it from gdPasteLength. Closing the window by any
' route calls CloseDocker.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports CADEngineCameo.CADDimensionVariables
Imports CADEngineCameo.CADEngine
Imports CADEngineCameo.CADSelection
Imports CADEngineCameo.CADDrawingEntities
Imports CADEngineCameo.CADGeometry
Imports CADEngineCameo.CADLayer
Imports PLUSManaged

Public Class frmDockerMS

    ''' <summary>
    ''' Stays True from construction until the Finally in Load clears it, so UAButtons ignores click
    ''' events raised while the form is being set up.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private Sub frmDockerMS_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseDocker()
    End Sub
    Private Sub frmDockerMS_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        bIsLoading = True
        Try
            ' Set before any layout work, so gbShowDocker is already True even if skinning or
            ' positioning throws.
            gbShowDocker = True
            bIsLoading = True

            ' The form is hidden and its layout suspended while the skin and location change, then
            ' revealed in one step by ResumeLayout and Show.
            Me.Hide()
            Me.SuspendLayout()

            'Set back ground color
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True
            ' A saved point of (0,0) counts as no saved position, and a saved X within 200 pixels
            ' of udtDisplay.Width is rejected too; both fall back to (500,500). For example, with
            ' Width 1920 a saved X of 1800 exceeds 1720 and is replaced.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else

                If udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = New Point(500, 500)
                Else
                    Me.Location = udtFormSettings.formDockerPt
                End If
            End If
            Me.ResumeLayout()
            Me.Show()

        Catch ex As Exception
            Dim StrMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(StrMethod, ex)
        Finally
            ' Runs even when setup fails, so the selection buttons still respond afterward.
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmDocker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Select Case e.KeyChar
            Case ChrW(13) 'RETURN

                ' Return does something only while glCurrUserTool equals 2260; with any other tool
                ' the key is ignored.
                Select Case glCurrUserTool
                    Case 2260
                        UnAlignEvent()
                End Select

            ' Esc returns the main window to the selection tool, clears the command text and
            ' closes this form.
            Case ChrW(27) 'ESC
                gActiveCAD.SelectionTool()
                lblCmd.Text = String.Empty
                Me.Close()
        End Select
    End Sub

    Private Sub cmdUAApply_Click(sender As Object, e As EventArgs) Handles cmdUAApply.Click
        UnAlignEvent()
    End Sub
    Private Sub UAButtons(sender As Object, e As EventArgs) Handles cmdUA0.Click, cmdUA1.Click, cmdUA2.Click
        If bIsLoading = True Then Exit Sub
        Dim btn As DevExpress.XtraEditors.CheckButton
        btn = CType(sender, DevExpress.XtraEditors.CheckButton)
        If btn IsNot Nothing Then

            ' The button's Tag is converted with CInt and must hold 0, 1 or 2; any other numeric
            ' Tag matches no case and leaves the selection tool unchanged.
            Select Case CInt(btn.Tag)

                Case 0
                    gActiveCAD.SelectObjectTool()

                Case 1
                    gActiveCAD.SelectCrossingTool()

                Case 2
                    gActiveCAD.SelectWindowTool()

            End Select
        End If
    End Sub
    Private Sub btnMSCopy_Click(sender As Object, e As EventArgs) Handles btnMSCopy.Click
        Try

            ' Both copy buttons share txtCopyLength: only the caption differs between Length and
            ' Angle, and each fills the box with the current gdPasteLength.
            txtCopyLength.Caption = "Length:"
            txtCopyLength.EditValue = gdPasteLength.ToString

        Catch ex As Exception
            Dim StrMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(StrMethod, ex)
        End Try

    End Sub
    Private Sub btnMACopy_Click(sender As Object, e As EventArgs) Handles btnMACopy.Click

        Try
            txtCopyLength.Caption = "Angle:"
            txtCopyLength.EditValue = gdPasteLength.ToString

        Catch ex As Exception
            Dim StrMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(StrMethod, ex)
        End Try

    End Sub
End Class
