''' <summary>
''' Reprint: lists the print files the engine keeps in gsReprintPath and sends the chosen one to
''' RePrintStyle.
''' </summary>
Public Class frmReprint
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lstFiles As New System.Windows.Forms.ListBox With {.Location = New System.Drawing.Point(12, 12), .Size = New System.Drawing.Size(300, 200)}
    Friend WithEvents btnPrint As New DevExpress.XtraEditors.SimpleButton With {.Text = "Print", .Location = New System.Drawing.Point(60, 222), .Size = New System.Drawing.Size(90, 26)}
    Friend WithEvents btnCancel As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .Location = New System.Drawing.Point(170, 222), .Size = New System.Drawing.Size(90, 26)}

    Public Sub New()
        Me.Text = "Reprint"
        Me.ClientSize = New System.Drawing.Size(324, 260)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.AddRange({lstFiles, btnPrint, btnCancel})
    End Sub

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstFiles.Items.Clear()
        ' A missing folder leaves the list empty, which disables Print below instead of raising an
        ' error.
        If System.IO.Directory.Exists(gsReprintPath) Then
            For Each sFile As String In System.IO.Directory.GetFiles(gsReprintPath)
                ' Only the file name is listed. btnPrint_Click rebuilds the path by plain
                ' concatenation, so gsReprintPath must end with a directory separator.
                lstFiles.Items.Add(System.IO.Path.GetFileName(sFile))
            Next
        End If
        btnPrint.Enabled = lstFiles.Items.Count > 0
        ' Preselecting the first file lets Print work without a click in the list.
        If lstFiles.Items.Count > 0 Then lstFiles.SelectedIndex = 0
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' With no selection there is nothing to print, so the click is ignored.
        If lstFiles.SelectedIndex < 0 Then Exit Sub
        Dim sFile As String = gsReprintPath & CStr(lstFiles.SelectedItem)
        ' The dialog is hidden before RePrintStyle runs, so it is off screen during the reprint.
        Me.Hide()
        RePrintStyle(sFile)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

End Class
