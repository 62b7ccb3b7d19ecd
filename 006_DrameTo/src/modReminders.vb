''' <summary>
''' Shows a reminder or system message in the modal frmReminder dialog and returns the global
''' intMsgReturn once the dialog closes. The message text is chosen from global state, and bStyle
''' picks both the visible buttons and the icon.
''' </summary>
Module modReminders
    Function Reminders(bStyle As Integer) As Integer
        Dim szMsg As String = ""
        Dim garment As String = modStartUp.GetGarmentType(giGarmentType)

        ' System messages take precedence: when the flag is set, no reminder text is shown, even
        ' if udtReminders holds one.
        If gbShowSystemMessage = True Then
            ' Codes outside 1 to 4 leave szMsg empty, so the dialog opens with a blank label.
            Select Case giSystemMessage
                Case 1
                    szMsg = "Edits made on this screen are for evaluation purposes only.  They are not saved once you leave this screen."
                Case 3
                    szMsg = "The style sketches on this screen are an approximation only.  Some style options will not be displayed in the sketches.  Changes to fit and design settings do not affect the sketches."
                Case 2
                    szMsg = "Touch screen mode is currently off.  Some tools are disabled."
                Case 4
                    szMsg = "For detailed information on this screen, click the Show Me button on the top toolbar."
            End Select
        Else

            Select Case udtReminders.Reminder

                Case eReminders.SEAMALLOWANCE
                    szMsg = "Seam allowances are set to zero.  Do you want to print this style?"

                Case eReminders.PRINTMARKS
                    szMsg = "Printing registration marks and page numbering are turned off.  Would you like to turn them on before printing?"

                Case eReminders.OPTIONAL
                    szMsg = "Remember to take the optional measurements and data."

                Case eReminders.UPDATE
                    szMsg = "There is an update available for this program."

                Case eReminders.PRINT_TO_PDF
                    szMsg = "You asked to be reminded to select your PDF driver for printing."
            End Select
        End If
        ' Any other bStyle leaves the three buttons as an earlier call left them.
        Select Case bStyle
            Case 1
                frmReminder.btn0.Visible = True
                frmReminder.btn1.Visible = False
                frmReminder.btn2.Visible = False
            Case 2
                frmReminder.btn0.Visible = False
                frmReminder.btn1.Visible = True
                frmReminder.btn2.Visible = True
        End Select

        ' bStyle is also a zero-based index into imgList, so bStyle 2 shows the third image.
        frmReminder.imgIcon.Image = frmReminder.imgList.Images(bStyle)
        frmReminder.lblInfo.Text = szMsg
        frmReminder.ShowDialog()
        ' This method never sets intMsgReturn, so its value is whatever it holds after ShowDialog
        ' returns.
        Return intMsgReturn
    End Function
End Module
