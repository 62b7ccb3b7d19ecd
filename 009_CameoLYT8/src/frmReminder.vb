' Builds a small dialog whose answer is the Tag of the button that was clicked. The icons are
' three filled circles drawn at run time: index 0 is blue, 1 is gold and 2 is green. btn0 and btn1
' share one position, and nothing in this form sets which buttons are visible, which icon is used
' or what lblInfo says.
Imports DevExpress.XtraEditors

''' <summary>
''' Reminder box of modSYSReminders: a message, an icon from imgList and either one button (OK,
''' tag 0) or two (No tag 1, Yes tag 2); the button's tag is returned in intMsgReturn.
''' </summary>
Public Class frmReminder
    Inherits XtraForm

    Friend WithEvents btn0 As SimpleButton
    Friend WithEvents btn1 As SimpleButton
    Friend WithEvents btn2 As SimpleButton
    Friend imgIcon As PictureBox
    Friend imgList As ImageList
    Friend lblInfo As Label

    Public Sub New()
        imgList = New ImageList With {.ImageSize = New Size(32, 32)}
        For Each clr As Color In {Color.SteelBlue, Color.Goldenrod, Color.SeaGreen}
            Dim bmp As New Bitmap(32, 32)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.FillEllipse(New SolidBrush(clr), 2, 2, 28, 28)
            End Using
            imgList.Images.Add(bmp)
        Next
        imgIcon = New PictureBox With {.Location = New Point(16, 16), .Size = New Size(32, 32)}
        lblInfo = New Label With {.Location = New Point(64, 16), .Size = New Size(320, 60)}
        btn0 = New SimpleButton With {.Text = "OK", .Tag = "0", .Location = New Point(300, 90)}
        btn1 = New SimpleButton With {.Text = "No", .Tag = "1", .Location = New Point(300, 90)}
        btn2 = New SimpleButton With {.Text = "Yes", .Tag = "2", .Location = New Point(210, 90)}
        Controls.AddRange(New Control() {imgIcon, lblInfo, btn0, btn1, btn2})
        ClientSize = New Size(400, 130)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Name = "frmReminder"
    End Sub

    Private Sub frmReminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = udtGlobal.ProgramTitle
        ' TopMost keeps the reminder above the program's other windows.
        Me.TopMost = True
    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click
        Me.Hide()
        ' The tags "0", "1" and "2" become 0, 1 and 2. Closing with the title-bar button skips
        ' this handler and leaves intMsgReturn at its previous value.
        intMsgReturn = CInt(CType(sender, SimpleButton).Tag)
        Me.Dispose()
    End Sub

End Class
