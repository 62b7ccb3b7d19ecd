''' <summary>
''' Shows the reminder form with a message picked by udtReminders.Reminder and a button layout
''' picked by bStyle, then returns intMsgReturn once the modal dialog closes.
''' </summary>
Module modSYSReminders
    Friend Function Reminders(ByVal bStyle As Integer) As Integer
        Dim sMsgText As String

        sMsgText = ""
        ' Reminder values outside 1 to 6 leave the label empty, but the dialog still opens.
        Select Case udtReminders.Reminder
            Case 1 : sMsgText = "There is an update available for this program."  '1 = available update
            Case 4 : sMsgText = "Seam allowances are set to zero.  Do you want to print this style?" '4 = seam allowances
            Case 5 : sMsgText = "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?" '5 = registration marks and page numbering
            Case 2 : sMsgText = "You asked to be reminded to back up files and folders."
            Case 3 : sMsgText = "Remember to take the optional measurements and data."
            Case 6 : sMsgText = "You asked to be reminded to select your PDF driver for printing."
        End Select
        ' Styles other than 1 or 2 leave the buttons as the form last had them.
        Select Case bStyle
            Case 1 '0/1 button
                frmReminder.btn0.Visible = True
                frmReminder.btn1.Visible = False
                frmReminder.btn2.Visible = False
            Case 2 '2 button
                frmReminder.btn0.Visible = False
                frmReminder.btn1.Visible = True
                frmReminder.btn2.Visible = True
        End Select
        ' bStyle also indexes imgList, so each style passed in needs a matching image.
        frmReminder.imgIcon.Image = frmReminder.imgList.Images(bStyle)
        frmReminder.lblInfo.Text = sMsgText
        frmReminder.ShowDialog()
        ' ShowDialog blocks, so intMsgReturn is read only after the form closes.
        Return intMsgReturn
    End Function
End Module
