' Shows a topmost, skinned dialog whose four buttons share one click handler: the clicked button's
' Tag is stored in intMsgReturn, then the form disposes itself.
Imports DevExpress.LookAndFeel
Public Class frmDialog
	Private Sub frmDialog_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
		LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
		Me.TopMost = True
		Me.Text = udtGlobal.ProgramTitle
	End Sub
	' command button click event handler
	Private Sub cmdButton0_Click(sender As System.Object, e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click
		Me.Hide()
		' A Tag that is not numeric makes CInt throw.
		Dim intIndex As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
		intMsgReturn = intIndex
		Me.Dispose()
	End Sub
End Class
