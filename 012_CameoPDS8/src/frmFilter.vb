''' <summary>
''' Date range of the pattern viewer's "Show Date Range" view: OK keeps the range in
''' udtShow.ShowFrom/ShowTo and reloads the style list; Cancel leaves both as they were.
''' </summary>
Public Class frmFilter
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Both pickers use the short format and show only the date, but the handlers below still strip
    ''' any time of day with .Date.
    ''' </summary>
    Friend WithEvents dtFrom As New System.Windows.Forms.DateTimePicker With {.Location = New System.Drawing.Point(80, 14), .Width = 150, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
    Friend WithEvents dtTo As New System.Windows.Forms.DateTimePicker With {.Location = New System.Drawing.Point(80, 44), .Width = 150, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
    Friend WithEvents btnOK As New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .Location = New System.Drawing.Point(40, 82), .Size = New System.Drawing.Size(80, 26)}
    Friend WithEvents btnCancel As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .Location = New System.Drawing.Point(140, 82), .Size = New System.Drawing.Size(80, 26)}

    Public Sub New()
        Me.Text = "Show Date Range"
        Me.ClientSize = New System.Drawing.Size(260, 120)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "From", .Location = New System.Drawing.Point(16, 18), .AutoSize = True})
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "To", .Location = New System.Drawing.Point(16, 48), .AutoSize = True})
        Me.Controls.AddRange({dtFrom, dtTo, btnOK, btnCancel})
    End Sub

    Private Sub frmFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' an unset range (Date.MinValue) starts as the last month
        dtTo.Value = If(udtShow.ShowTo = Date.MinValue, Date.Today, udtShow.ShowTo)
        ' AddMonths keeps the day where it can and clamps it otherwise, so on 31 March the range
        ' starts on the last day of February.
        dtFrom.Value = If(udtShow.ShowFrom = Date.MinValue, Date.Today.AddMonths(-1), udtShow.ShowFrom)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Only the dates are compared, so the same day with different times passes, and a range of
        ' a single day is allowed.
        If dtFrom.Value.Date > dtTo.Value.Date Then
            CustomBox("The start date must not be after the end date.", MsgBoxOk)
            Exit Sub
        End If
        ' Storing midnight values keeps the range in whole days for StylePasses, which counts both
        ' ends as part of the range.
        udtShow.ShowFrom = dtFrom.Value.Date
        udtShow.ShowTo = dtTo.Value.Date
        ' Hide, not Close, keeps this instance and its picker values, and the reload runs with the
        ' new range already stored.
        Me.Hide()
        LoadPatternViewerListbox()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

End Class
