''' <summary>
''' The catalog's Reprint screen: the saved print layouts in gsReprintsPath; Print sends the picked
''' one to RePrintStyle, Done returns to the form the reprint was started from.
''' </summary>
Public Class frmReprint
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds bare file names only; btnPrint_Click rebuilds the full path from gsReprintsPath.
    ''' </summary>
    Friend WithEvents lstReprints As ListBox
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        lstReprints = New ListBox With {.Dock = DockStyle.Fill, .Font = New Font("Verdana", 10.0!)}
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnPrint = New DevExpress.XtraEditors.SimpleButton With {.Text = "Print", .Location = New Point(10, 6), .Size = New Size(90, 28)}
        btnDone = New DevExpress.XtraEditors.SimpleButton With {.Text = "Done", .Location = New Point(110, 6), .Size = New Size(90, 28)}
        pnl.Controls.AddRange(New Control() {btnPrint, btnDone})
        Me.Text = "Reprint"
        Me.ClientSize = New Size(480, 520)
        Me.Controls.Add(lstReprints)
        Me.Controls.Add(pnl)
    End Sub

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Cleared on each Load so the list is not filled twice, and a missing folder leaves it
        ' empty.
        lstReprints.Items.Clear()
        If IO.Directory.Exists(gsReprintsPath) Then
            ' Every file in the folder is listed, with no filter by extension.
            For Each sFile As String In IO.Directory.GetFiles(gsReprintsPath)
                lstReprints.Items.Add(IO.Path.GetFileName(sFile))
            Next
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' With nothing picked, a message is shown and nothing is printed.
        If lstReprints.SelectedIndex < 0 Then
            CustomBox("Please select a pattern to reprint.", 1)
            Return
        End If
        ' Plain concatenation, so gsReprintsPath must already end with a path separator.
        RePrintStyle(gsReprintsPath & CStr(lstReprints.SelectedItem))
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Me.Close()
        ' gsFormFlag is set back to the earlier form's flag before ShowForm runs.
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()
    End Sub
End Class
