' Lets the user pick the date range that the layout lists are shown for. Load fills both pickers
' from udtShow or from a default, OK writes the range back and refreshes the list forms that are
' open, and Cancel closes without touching udtShow.
Imports DevExpress.XtraEditors

''' <summary>
''' Date filter of the layout lists: udtShow.ShowFrom..ShowTo, then the open list (frmLayoutEdit's
''' layouts or frmLayoutSetup's styles) is reloaded.
''' </summary>
Public Class frmFilter
    Inherits XtraForm

    Friend dtFrom As DateTimePicker
    Friend dtTo As DateTimePicker
    Friend WithEvents btnOK As SimpleButton
    Friend WithEvents btnCancel As SimpleButton

    Public Sub New()
        dtFrom = New DateTimePicker With {.Location = New Point(80, 20), .Format = DateTimePickerFormat.Short}
        dtTo = New DateTimePicker With {.Location = New Point(80, 56), .Format = DateTimePickerFormat.Short}
        Controls.Add(New Label With {.Text = "From", .Location = New Point(20, 24), .AutoSize = True})
        Controls.Add(New Label With {.Text = "To", .Location = New Point(20, 60), .AutoSize = True})
        btnOK = New SimpleButton With {.Text = "OK", .Location = New Point(80, 100)}
        btnCancel = New SimpleButton With {.Text = "Cancel", .Location = New Point(180, 100)}
        Controls.AddRange(New Control() {dtFrom, dtTo, btnOK, btnCancel})
        ClientSize = New Size(300, 140)
        Text = "Filter by Date"
        Name = "frmFilter"
    End Sub

    Private Sub frmFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Date.MinValue marks a bound that has not been set, so a first opening offers the month
        ' up to today; after OK has run once, the saved range comes back.
        dtFrom.Value = If(udtShow.ShowFrom = Date.MinValue, Today.AddMonths(-1), udtShow.ShowFrom)
        dtTo.Value = If(udtShow.ShowTo = Date.MinValue, Today, udtShow.ShowTo)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' .Date drops the time of day the picker carries, so both bounds are stored as midnight.
        udtShow.ShowFrom = dtFrom.Value.Date
        udtShow.ShowTo = dtTo.Value.Date
        Me.Hide()
        ' The reload routine runs once for each matching open form, so a list whose form is not
        ' open is left as it is.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmLayoutEdit Then LoadLayoutsListBox()
            If TypeOf f Is frmLayoutSetup Then LoadLayoutSetupListbox()
        Next
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
