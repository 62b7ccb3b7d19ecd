Module modReminders

    ' this is used for various reminders that are presented to the user over the course of a
    '  PDS session. Styles (bStyle) control what buttons appear:
    '    1 = Information display (OK button only)
    '    2 = Answer Yes or No (OK (returns Yes) and Cancel (returns No))
    '
    ' Could add other styles if needed.

    Friend Function Reminders(ByVal bStyle As Integer) As Integer
        Dim strText As String = String.Empty
        With udtReminders
            ' Only reminders 5 and 6 set any text; any other value shows an empty label.
            Select Case .Reminder
                ' 1 = save document on close
                ' 2 = Reserved for "do not save on close" that really isn't working right at
                '     the close document event.
                ' 3 = save as draft check
                ' 4 = Sending Word docs as "corrupted
                Case 5 ' registration marks/numbering is off
                    strText = "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?"
                Case 6 ' "don't forget to select your PDF driver"
                    strText = "You asked to be reminded to select your PDF driver for printing."
            End Select
        End With
        ' set the buttons we really want displayed. This varies by reminder
        '  because of the original template which had default values that don't 
        '  apply here (Reminder Template appeared as it was containing a 
        '  L-Shaped Report), so get the buttons as needed. Other setups may
        '  not need this code at all! Also, set the reminder text as needed by
        '  the above selection.
        Select Case bStyle
            ' A style other than 1 or 2 leaves the buttons showing whatever the last call set on
            ' frmReminder.
            Case 1
                frmReminder.btn0.Visible = True
                frmReminder.btn1.Visible = False
                frmReminder.btn2.Visible = False
            Case 2
                frmReminder.btn0.Visible = False
                frmReminder.btn1.Visible = True
                frmReminder.btn2.Visible = True
        End Select
        With frmReminder
            ' The style number also picks the image, so bStyle must be a valid index into
            ' imgList.Images or the lookup throws.
            .imgIcon.Image = .imgList.Images(bStyle)
            .lblInfo.Text = strText
            .ShowDialog()
        End With
        ' returns the result
        Reminders = intMsgReturn
    End Function
End Module
