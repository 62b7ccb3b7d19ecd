''' <summary>
''' Full screen's Change dialog: gives the selected entities of the active view another layer and
''' colour (the frmFullScreen Change button opens it only when something is selected).
''' </summary>
Public Class frmChange
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A layer-and-colour dialog whose controls are built in code: the Colour button stores a
    ''' picked colour, and Apply gives that colour and the spinner's layer to every selected entity
    ''' of the shared gActiveCAD view, then redraws it. Close only hides the form, so both choices
    ''' stay for the next opening.
    ''' </summary>
    Friend WithEvents lblLayer As Label
    Friend WithEvents seLayer As NumericUpDown
    Friend WithEvents btnColor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Starts as the marking colour and keeps the last colour picked.
    ''' </summary>
    Private colNew As Color = modLayerConstants.colMarking

    Public Sub New()
        lblLayer = New Label With {.Text = "Layer:", .Location = New Point(12, 16), .AutoSize = True}
        seLayer = New NumericUpDown With {.Location = New Point(80, 12), .Width = 80, .Minimum = 0, .Maximum = 1000, .Value = 100}
        btnColor = New DevExpress.XtraEditors.SimpleButton With {.Text = "Colour...", .Location = New Point(180, 10), .Size = New Size(90, 26)}
        btnApply = New DevExpress.XtraEditors.SimpleButton With {.Text = "Apply", .Location = New Point(80, 52), .Size = New Size(90, 28)}
        btnClose = New DevExpress.XtraEditors.SimpleButton With {.Text = "Close", .Location = New Point(180, 52), .Size = New Size(90, 28)}
        Me.Text = "Change"
        Me.ClientSize = New Size(290, 92)
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.TopMost = True
        Me.Controls.AddRange(New Control() {lblLayer, seLayer, btnColor, btnApply, btnClose})
    End Sub

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        Using dlg As New ColorDialog With {.Color = colNew}
            ' Cancel leaves the previous colour in place.
            If dlg.ShowDialog() = DialogResult.OK Then colNew = dlg.Color
        End Using
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim lHandle As Long
        ' FirstSelected returns False on an empty selection, which skips the loop. Do...Loop While
        ' changes the first handle before asking NextSelected for the next.
        If gActiveCAD.FirstSelected(lHandle) Then
            Do
                gActiveCAD.SetLayer(lHandle, CLng(seLayer.Value))
                gActiveCAD.SetColor(lHandle, colNew)
            Loop While gActiveCAD.NextSelected(lHandle)
        End If
        ' Redraws even when nothing was changed.
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub
End Class
