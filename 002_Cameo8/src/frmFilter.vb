''' <summary>
''' The date range of the "Show Date Range" view: styles created from one date to another, both
''' inclusive. OK stores the range in udtShow and reloads the list of the form that asked for it.
''' </summary>
Public Class frmFilter
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button

    ''' <summary>
    ''' OK carries DialogResult.OK and Cancel carries DialogResult.Cancel, so either one closes the
    ''' form when it was opened with ShowDialog. Enter and Esc press them through AcceptButton and
    ''' CancelButton, and Cancel leaves udtShow unchanged.
    ''' </summary>
    Public Sub New()
        Text = "Show Date Range"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 130)
        MaximizeBox = False
        MinimizeBox = False
        Dim lblFrom As New Label With {.Text = "From:", .Location = New Point(12, 15), .AutoSize = True}
        Dim lblTo As New Label With {.Text = "To:", .Location = New Point(12, 50), .AutoSize = True}
        dtFrom = New DateTimePicker With {.Location = New Point(70, 12), .Width = 210, .Format = DateTimePickerFormat.Short}
        dtTo = New DateTimePicker With {.Location = New Point(70, 47), .Width = 210, .Format = DateTimePickerFormat.Short}
        btnOK = New Button With {.Text = "OK", .Location = New Point(110, 90), .DialogResult = DialogResult.OK}
        btnCancel = New Button With {.Text = "Cancel", .Location = New Point(200, 90), .DialogResult = DialogResult.Cancel}
        Controls.AddRange({lblFrom, lblTo, dtFrom, dtTo, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private Sub frmFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Date.MinValue marks a bound that was never set, so the first time the dialog opens it
        ' offers the last month up to today.
        If udtShow.ShowFrom <> Date.MinValue Then dtFrom.Value = udtShow.ShowFrom Else dtFrom.Value = Today.AddMonths(-1)
        If udtShow.ShowTo <> Date.MinValue Then dtTo.Value = udtShow.ShowTo Else dtTo.Value = Today
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SetDateRange(dtFrom.Value, dtTo.Value)
        ' gsFormFlag names the screen that opened the filter. Only these three lists are reloaded;
        ' for any other value the range is stored without a reload.
        Select Case gsFormFlag
            Case "frmStyles"
                LoadStylesListBox()
            Case "frmPatternSetup"
                LoadPatternSheetSetupListbox()
            Case "frmSpecSetup"
                LoadSpecStylesListBox()
        End Select
    End Sub

    ''' <summary>Stores the range as whole days, the earlier date first.</summary>
    Friend Shared Sub SetDateRange(dFrom As Date, dTo As Date)
        ' Reversed input is swapped rather than refused: From the 10th and To the 1st are stored
        ' as the 1st to the 10th. .Date then drops the time of day, so each bound is a whole day.
        If dTo < dFrom Then
            Dim dSwap As Date = dFrom
            dFrom = dTo
            dTo = dSwap
        End If
        udtShow.ShowFrom = dFrom.Date
        udtShow.ShowTo = dTo.Date
    End Sub

End Class
