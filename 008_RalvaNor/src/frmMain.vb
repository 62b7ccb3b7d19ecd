' Sets up the main window from the stored settings and saves them again when it closes. On load,
' it applies the skin, window state and title, and then restores the saved size and position for a
' normal window, shrinking it to fit small displays. Errors in either handler are passed to
' GeneralErrorNoDialog.
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Imports System.Reflection

Public Class frmMain
#Region "Event Procedures"
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If gbShowHelp Then
                frmHelp.Dispose()
            End If

            'Save the form settings
            UpdateSettings()

        Catch ex As Exception
            Dim sHeader As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sHeader, ex)
        Finally
        End Try
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Me.WindowState = udtFormSettings.WindowState

            Me.Text = udtGlobal.ProgramTitle

            ' The saved size and location are applied only in the Normal state, so a maximized or
            ' minimized window keeps its system-set bounds.
            If udtFormSettings.WindowState = FormWindowState.Normal Then
                Me.Size = udtFormSettings.formMainSize
                Me.Location = udtFormSettings.formMainPt

                'Make sure the form is fitting on the screen
                If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
                ' With an 800-pixel-high display, the height becomes 700. The width check above
                ' works the same way against 1200.
                If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100
            End If

        Catch ex As Exception
            Dim sHeader As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sHeader, ex)
        End Try
    End Sub
#End Region

End Class
