' Shows a topmost, skinned notice that disposes itself on Timer1's first tick.
Imports DevExpress.LookAndFeel
Public Class frmTimedDialog
	Private Sub frmTimedDialog_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
		LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
		Me.Text = udtGlobal.ProgramShortName
		Me.TopMost = True
		' Timer1's interval decides how long the notice stays open.
		Timer1.Start()
	End Sub

	Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
		Me.Dispose()
	End Sub
End Class
