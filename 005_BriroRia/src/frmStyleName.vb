''' <summary>
''' The style list of the toolbar's Print button (GarmentToolbars sets gsFormFlag "frmStyleName"):
''' the saved styles of the garment type (LoadStyleNameListBox); OK loads the picked style's record
''' and goes on to frmPrint, Cancel returns to the garment form.
''' </summary>
Public Class frmStyleName
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lstStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        lstStyles = New DevExpress.XtraEditors.ImageListBoxControl With {.Dock = DockStyle.Fill}
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnOK = New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .Location = New Point(10, 6), .Size = New Size(90, 28)}
        btnCancel = New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .Location = New Point(110, 6), .Size = New Size(90, 28)}
        pnl.Controls.AddRange(New Control() {btnOK, btnCancel})
        Me.Text = "Select a Style"
        Me.ClientSize = New Size(420, 520)
        Me.Controls.Add(lstStyles)
        Me.Controls.Add(pnl)
    End Sub

    Private Sub frmStyleName_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadStyleNameArrays()
        LoadStyleNameListBox()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lstStyles.SelectedIndex < 0 Then
            CustomBox("Please select a style.", 1)
            Return
        End If
        udtStyle.StyleName = lstStyles.Text
        Me.Close()
        gsFormFlag = "frmPrint"
        ShowForm()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()
    End Sub
End Class
