''' <summary>
''' The reminder box of modReminders.Reminders: icon imgList(style), the text, OK (style 1, returns
''' 0) or OK/Cancel (style 2, returning MsgYes/MsgNo) as the buttons' tags say.
''' </summary>
Public Class frmReminder

    Private Sub frmReminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Me.Text = udtGlobal.ProgramTitle
    End Sub

    Public Sub New()
        InitializeComponent()
        ' one icon per style: 0 unused, 1 information, 2 question
        For Each ico As System.Drawing.Icon In {System.Drawing.SystemIcons.Information, System.Drawing.SystemIcons.Information, System.Drawing.SystemIcons.Question}
            imgList.Images.Add(ico.ToBitmap())
        Next
    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click
        Me.Hide()
        intMsgReturn = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
    End Sub

End Class
