''' <summary>
''' Shows a topmost dialog, skinned and titled from udtGlobal, that starts Timer1 on load and
''' disposes itself at the first tick.
''' </summary>
Public Class frmTimedDialog

    Private Sub frmTimedDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Me.Text = udtGlobal.ProgramShortName

        Me.TopMost = True
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Dispose()
    End Sub

End Class
