' Collects contact and environment details for a support request and delivers them either as an
' HTML email with log files attached or as a plain-text file opened for the user. The load handler
' checks for a connection once and stores the result in gbInternetConnection, which
' SendSupportTicket later reads to choose its path. SendSupportTicket validates the input, copies
' the log files under names built from the user's name, and sends the mail. An exception while
' building or sending the mail falls back to CreateSupportEmail. After an online send attempt the
' form disposes itself, so each window handles one ticket.
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraEditors.Repository

Public Class frmTechSupport

    ''' <summary>
    ''' Snapshots of the form fields shared by the sending and fallback methods. CreateSupportEmail
    ''' refills them, trimmed, rather than relying on earlier values.
    ''' </summary>
    Dim sRegOwner As String
    Dim sTelephone As String
    Dim sMsg As String
    Dim iResponse As Integer
    Dim sVersion As String
    Dim sUpdate As String
    Dim sModule As String
    Dim sErrors As String
    Dim sComments As String


    Private Sub frmSupport_Load(sender As Object, e As EventArgs) Handles Me.Load

        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' SendSupportTicket reads this flag instead of checking again, so the state found at load
        ' decides which delivery path is taken.
        gbInternetConnection = IsConnectionAvailable()
        If gbInternetConnection = True Then
        Else
            sMsg = "An internet connection was not found.  If this computer can be connected to the internet, you need to connect first and then try sending your summary or chart."
            CustomBox(sMsg, 1)
        End If


        ' Blank global values leave the boxes' designer contents in place instead of clearing
        ' them.
        If (udtGlobal.Name <> "") Then txtName.Text = udtGlobal.Name
        If (udtGlobal.Telephone <> "") Then txtTelephone.Text = udtGlobal.Telephone
        If udtGlobal.Email <> "" Then txtEmail.Text = udtGlobal.Email

        ' LicenseID and LicensePW are joined with a hyphen, so 42 and "abc" give "42-abc". The
        ' same text appears in both message formats.
        txtLicenseID.Text = udtGlobal.LicenseID.ToString & "-" & udtGlobal.LicensePW
        txtWindowsVersion.Text = gsWinVer
        txtLastUpdate.Text = udtGlobal.LastUpdate

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.ItemClick
        ' Opens the log with the program associated with .txt files. Nothing happens if no log
        ' exists yet.
        If File.Exists(gsSystemPath & "\error.txt") Then Process.Start(gsSystemPath & "\error.txt")
    End Sub
    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        ' Replaces rather than appends, so any text already in the box is lost.
        txtErrors.Text = Clipboard.GetText()
    End Sub
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnSend.ItemClick
        SendSupportTicket()
    End Sub
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Dispose()
    End Sub
    Private Sub SendSupportTicket()

        Dim sEmail As String
        Dim sBody As String
        Dim sSourceFile As String
        Dim sDestinationFile As String = ""
        Dim sErrorPath As String
        Dim sDestinationErrorFile As String = ""

        ' Lets pending UI messages run before the synchronous validation, file copying and sending
        ' below.
        Application.DoEvents()

        ' Fields are required only when mail will be sent. Offline, the text file is produced from
        ' whatever was entered, blanks included.
        If gbInternetConnection = True Then
            If txtEmail.Text = "" Then
                sMsg = "Please enter your email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            sEmail = txtEmail.Text
            If IsValidEmailFormat(sEmail) = False Then
                sMsg = "Please enter a valid email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If txtTelephone.Text = "" Then
                sMsg = "Please enter your telephone number."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
        End If

        sRegOwner = txtName.Text
        sTelephone = txtTelephone.Text
        sEmail = txtEmail.Text
        sVersion = txtVersion.Text
        sUpdate = txtLastUpdate.Text
        sModule = txtModule.Text
        sErrors = txtErrors.Text
        sComments = txtComments.Text

        sSourceFile = gsSystemPath & "\error.txt"
        If File.Exists(sSourceFile) Then
            ' The name is split at characters invalid in file names and rejoined with underscores,
            ' so "A/B" gives error_A_B.txt, a name that is valid on disk and identifies the
            ' sender.
            sDestinationFile = gsSystemPath & "\error_" & String.Join("_", txtName.Text.Split(Path.GetInvalidFileNameChars())) & ".txt"
        End If
        ' A copy is made only when the source log exists, and any earlier copy with the same name
        ' is removed first.
        If File.Exists(sDestinationFile) Then File.Delete(sDestinationFile)
        If File.Exists(sSourceFile) Then File.Copy(sSourceFile, sDestinationFile, True)

        ' Repeats the copy-under-a-personal-name step for messages.txt.
        sErrorPath = gsSystemPath & "\messages.txt"
        If File.Exists(sErrorPath) Then
            sDestinationErrorFile = gsSystemPath & "\messages_" & String.Join("_", txtName.Text.Split(Path.GetInvalidFileNameChars())) & ".txt"
        End If
        If File.Exists(sDestinationErrorFile) Then File.Delete(sDestinationErrorFile)
        If File.Exists(sErrorPath) Then File.Copy(sErrorPath, sDestinationErrorFile, True)

        If gbInternetConnection = True Then
            Try
                Me.Cursor = Cursors.WaitCursor

                ' The body is HTML. The fixed fields are inserted as typed, and only the free-text
                ' errors and comments are encoded below.
                sBody = "  Date: " & Today.ToShortDateString & "<br />"
                sBody = sBody & "  Registered Owner: " & sRegOwner & "<br />"
                sBody = sBody & "  Telephone: " & sTelephone & "<br />"
                sBody = sBody & "  Email: " & sEmail & "<br />"
                sBody = sBody & "  License ID: " & txtLicenseID.Text & "<br />"
                sBody = sBody & "  Windows Version: " & gsWinVer & "<br />"
                sBody = sBody & "  Cameo Version: " & sVersion & "<br />"
                sBody = sBody & "  Last Update: " & sUpdate & "<br />"
                sBody = sBody & "  Cameo Module: " & sModule & "<br /><br />"

                If sErrors.Length > 0 Then
                    ' Encoding happens before line breaks become <br /> so the inserted tags are
                    ' not escaped. CRLF is replaced before a bare LF, so "a\r\nb" yields one break
                    ' instead of a stray carriage return followed by a break.
                    sBody = sBody & "  Error Messages: " & System.Net.WebUtility.HtmlEncode(sErrors).Replace(vbCrLf, "<br />").Replace(vbLf, "<br />") & "<br /><br />"
                End If
                If sComments.Length > 0 Then
                    sBody = sBody & "  Comments: " & System.Net.WebUtility.HtmlEncode(sComments).Replace(vbCrLf, "<br />").Replace(vbLf, "<br />") & "<br /><br />"
                End If
                sBody = sBody & "<div>&nbsp;</div>"
                sBody = sBody & "<div>&nbsp;</div>"

                Using MailMsg As New System.Net.Mail.MailMessage()

                ' Only the copies made above are attached, so a missing log simply leaves the mail
                ' without that file.
                If File.Exists(sDestinationFile) Then
                    Dim FileToAttach As System.Net.Mail.Attachment = New Net.Mail.Attachment(sDestinationFile)
                    MailMsg.Attachments.Add(FileToAttach)
                End If
                If File.Exists(sDestinationErrorFile) Then MailMsg.Attachments.Add(New Net.Mail.Attachment(sDestinationErrorFile))
                MailMsg.To.Add("tickets@helpdesk.example")
                ' The user's own address serves as both From and CC, which is how the user gets
                ' the copy the confirmation message mentions.
                MailMsg.From = New System.Net.Mail.MailAddress(sEmail, txtName.Text)
                MailMsg.CC.Add(sEmail)
                MailMsg.Subject = "Cameo v8 Support Ticket"
                MailMsg.Body = sBody
                MailMsg.IsBodyHtml = True
                ' The nested Using blocks release the attachment file handles and the SMTP client
                ' even if Send throws.
                Using SmtpMail As New System.Net.Mail.SmtpClient("webmail.helpdesk.example")
                SmtpMail.EnableSsl = True
                SmtpMail.Credentials = New System.Net.NetworkCredential("<smtp-user>", "<smtp-password>")
                SmtpMail.Send(MailMsg)
                End Using
                End Using

                sMsg = "Your support ticket has been sent to BrivoMex Technical Support." & ControlChars.NewLine & ControlChars.NewLine &
                " A copy of this email has also been sent to your email address listed on this form.  If you do not receive this email, then your email address is likely incorrect." &
                ControlChars.NewLine & ControlChars.NewLine & " Please allow one business day for a reply."
                CustomBox(sMsg, 1)
            Catch ex As Exception
                ' if the email cannot be sent, a notepad file is posted instead
                CreateSupportEmail()
            Finally
                ' Finally runs after the Catch fallback, so CreateSupportEmail still reads the
                ' live controls before Dispose closes the form.
                Me.Cursor = Cursors.Default
                Dispose()
            End Try
        Else
            ' no internet access at all to use any of the try/catch code, that's why the notepad file is posted
            CreateSupportEmail()
        End If


    End Sub


    Private Sub CreateSupportEmail()
        Dim sSupportMessage As String
        ' Fixed output path. The file is replaced on every call.
        Dim sFilespec As String = gsSystemPath & "\TechSupport.txt"
        Dim sSourcePath As String = ""
        Dim sDestinationPath As String = ""
        Dim sEmail As String

        sRegOwner = txtName.Text.Trim
        sTelephone = txtTelephone.Text.Trim
        sEmail = txtEmail.Text.Trim
        ' Overwrites the shared global gsWinVer with the trimmed box text, so later users of that
        ' global see this value.
        gsWinVer = txtWindowsVersion.Text.Trim
        sVersion = txtVersion.Text.Trim
        sUpdate = txtLastUpdate.Text.Trim
        sModule = txtModule.Text.Trim
        sErrors = txtErrors.Text.Trim
        sComments = txtComments.Text.Trim

        Try

            ' Holds the same fields as the mail body, but as plain text with no HTML encoding,
            ' since the result is read in a text editor.
            sSupportMessage = "Send this document and any error messages to support@helpdesk.example" & Environment.NewLine

            sSupportMessage += Environment.NewLine

            sSupportMessage = sSupportMessage & "Date: " & Today.ToShortDateString & Environment.NewLine
            sSupportMessage = sSupportMessage & "Registered Owner: " & sRegOwner & Environment.NewLine
            sSupportMessage = sSupportMessage & "Telephone: " & sTelephone & Environment.NewLine
            sSupportMessage = sSupportMessage & "Email: " & sEmail & Environment.NewLine
            sSupportMessage = sSupportMessage & "License ID: " & txtLicenseID.Text.Trim & Environment.NewLine
            sSupportMessage = sSupportMessage & "Windows Version: " & gsWinVer & Environment.NewLine
            sSupportMessage = sSupportMessage & "Cameo Version: " & sVersion & Environment.NewLine
            sSupportMessage = sSupportMessage & "Last Update: " & sUpdate & Environment.NewLine
            sSupportMessage = sSupportMessage & "Cameo Module: " & sModule & vbNewLine & vbNewLine

            If sErrors.Length > 0 Then
                sSupportMessage = sSupportMessage & "Error Messages: " & sErrors & Environment.NewLine & Environment.NewLine
            End If
            If sComments.Length > 0 Then
                sSupportMessage = sSupportMessage & "Comments: " & sComments & Environment.NewLine
            End If

            ' Deleting first means the append-mode writer below starts from an empty file, so each
            ' call leaves exactly one message.
            If File.Exists(sFilespec) Then File.Delete(gsSystemPath + "\TechSupport.txt")

            Dim streamWriter As New StreamWriter(sFilespec, True)

            Using streamWriter
                Dim st As String = sSupportMessage
                streamWriter.WriteLine(st)
            End Using

            If File.Exists(sSourcePath) Then Process.Start(sSourcePath)
            If File.Exists(sDestinationPath) Then Process.Start(sDestinationPath)

            sMsg = "To contact technical support, attach this Notepad file to an email or copy and paste the information into an email and send to support@helpdesk.example." & vbNewLine & vbNewLine
            sMsg = sMsg & "If you are receiving any error messages, please also attach the error.txt file." & vbNewLine & vbNewLine
            sMsg = sMsg & "Please allow 24 hours for a reply.  If you do not receive a reply within 24 hours, please contact us again." & vbNewLine & vbNewLine
            sMsg = sMsg & "Check your Task Bar at the bottom of your screen for the Notepad file."
            CustomBox(sMsg, 1)

            ' The dialog is modal and shown first, so the user reads the instructions before the
            ' file opens in the default .txt handler.
            If File.Exists(gsSystemPath & "\TechSupport.txt") Then Process.Start(gsSystemPath & "\TechSupport.txt")

        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors from building, writing or opening the file go to GeneralError with this
            ' method's name and are not shown here.
            GeneralError(MethodName, ex)
        End Try


    End Sub

End Class
