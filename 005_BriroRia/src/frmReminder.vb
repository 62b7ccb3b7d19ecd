''' <summary>
''' The reminder box of Reminders (modSYSReminders/modReminders): an icon from imgList, the message
''' in lblInfo and either one button (btn0, OK) or two (btn1 Yes, btn2 No). The pressed button's
''' answer goes to intMsgReturn as its callers read it (0 OK, 2 Yes, 1 No) before the box closes.
''' </summary>
Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents imgIcon As PictureBox
    Friend WithEvents lblInfo As Label
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend imgList As ImageList

    Public Sub New()
        imgIcon = New PictureBox With {.Location = New Point(12, 16), .Size = New Size(32, 32), .SizeMode = PictureBoxSizeMode.StretchImage}
        lblInfo = New Label With {.Location = New Point(56, 16), .Size = New Size(320, 64)}
        btn0 = New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .Location = New Point(150, 92), .Size = New Size(90, 28)}
        btn1 = New DevExpress.XtraEditors.SimpleButton With {.Text = "Yes", .Location = New Point(100, 92), .Size = New Size(90, 28)}
        btn2 = New DevExpress.XtraEditors.SimpleButton With {.Text = "No", .Location = New Point(200, 92), .Size = New Size(90, 28)}
        imgList = New ImageList With {.ImageSize = New Size(32, 32)}
        ' one image per box style: 0 unused, 1 information (one button), 2 question (two buttons)
        imgList.Images.Add(SystemIcons.Information.ToBitmap())
        imgList.Images.Add(SystemIcons.Information.ToBitmap())
        imgList.Images.Add(SystemIcons.Question.ToBitmap())
        Me.Text = "Reminder"
        Me.ClientSize = New Size(390, 132)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.AddRange(New Control() {imgIcon, lblInfo, btn0, btn1, btn2})
    End Sub

    Private Sub Buttons_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click
        intMsgReturn = If(sender Is btn1, 2, If(sender Is btn2, 1, 0))
        Me.Hide()
    End Sub
End Class
