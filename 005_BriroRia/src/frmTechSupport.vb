' Implements a support form that collects the user's contact details, system information and error
' text, then reports them by email or, failing that, as a text file. Load fills the form from
' global settings and sets the shared connection flag. SendSupportTicket reads that flag: when
' online it validates the contact fields, makes name-specific copies of the log files and sends an
' HTML email with those copies attached. When offline, or when building or sending the email
' throws, CreateSupportEmail writes a plain-text TechSupport.txt instead, shows instructions and
' opens the file.
Imports DevExpress.XtraEditors
Imports CADEngineCameo.NET

Public Class frmTechSupport

    ''' <summary>
    ''' Shared by both report builders; each call refills these from the form, so values never carry
    ''' over between attempts.
    ''' </summary>
    Private sRegOwner As String
    Private sTelephone As String
    Private sMsg As String
    Private iResponse As Integer

    ''' <summary>
    ''' Version, module, errors and comments are copied from text boxes here; the email path keeps
    ''' them untrimmed, while the text-file path trims them.
    ''' </summary>
    Private sVersion As String
    Private sUpdate As String
    Private sModule As String
    Private sErrors As String
    Private sComments As String

    Private Sub frmSupport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' Stores the result in a global flag instead of a local so SendSupportTicket can later
        ' choose between emailing and writing the text file without checking the connection again.
        gbInternetConnection = IsConnectionAvailable()

        If Not gbInternetConnection Then
            sMsg = "An internet connection was not found.  If this computer can be connected to the internet, you need to connect first and then try sending your summary or chart."
            iResponse = CustomBox(sMsg, 1)
        End If

        ' Only non-empty saved values overwrite the boxes, so any design-time text is left in
        ' place when a setting is blank.
        If udtGlobal.Name <> "" Then
            txtName.Text = udtGlobal.Name
        End If
        If udtGlobal.Telephone <> "" Then
            txtTelephone.Text = udtGlobal.Telephone
        End If
        If udtGlobal.Email <> "" Then
            txtEmail.Text = udtGlobal.Email
        End If

        ' Joins the ID and the second license value with a hyphen, for example 123 and "AB" give
        ' "123-AB"; both report bodies read this box.
        txtLicenseID.Text = udtGlobal.LicenseID.ToString & "-" & udtGlobal.LicensePW
        txtWindowsVersion.Text = gsWinVer
        txtLastUpdate.Text = udtGlobal.LastUpdate
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.ItemClick

        ' Opens the log with whatever program the shell associates with .txt, and does nothing
        ' when no log exists yet.
        If IO.File.Exists(gsSystemPath & "\error.txt") Then
            System.Diagnostics.Process.Start(gsSystemPath & "\error.txt")
        End If

    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click

        ' Replaces rather than appends, so any text already typed in the errors box is lost.
        txtErrors.Text = Clipboard.GetText

    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnSend.ItemClick

        SendSupportTicket()

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Validates, prepares attachments, then emails; every branch that cannot email ends in
    ''' CreateSupportEmail, so the user always gets one of the two reports.
    ''' </summary>
    Private Sub SendSupportTicket()

        Dim sBodyText As String
        Dim sEmail As String
        Dim sFilePath_1 As String
        Dim sFilePath_2 As String = ""
        Dim sAttachmentPath_1 As String
        Dim sAttachmentPath_2 As String = ""

        ' Lets pending window messages run before the slower file and network work begins.
        Application.DoEvents()

        ' Contact fields are required only for sending, since the From and CC addresses come from
        ' the email box; offline, the form goes straight to the text-file report.
        If gbInternetConnection Then

            If txtEmail.Text = "" Then
                sMsg = "Please enter your email address."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            Else
                sEmail = txtEmail.Text
                If Not IsValidEmailFormat(sEmail) Then
                    sMsg = "Please enter a valid email address."
                    iResponse = CustomBox(sMsg, 1)
                    Exit Sub
                End If
            End If

            If txtTelephone.Text = "" Then
                sMsg = "Please enter your telephone number."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

        End If

        sRegOwner = txtName.Text
        sTelephone = txtTelephone.Text
        sEmail = txtEmail.Text

        sVersion = txtVersion.Text()
        sUpdate = txtLastUpdate.Text()
        sModule = txtModule.Text()
        sErrors = txtErrors.Text()
        sComments = txtComments.Text()

        sFilePath_1 = gsSystemPath & "\error.txt"
        If IO.File.Exists(sFilePath_1) Then
            ' Makes the copy name unique per user by splitting the name on invalid filename
            ' characters and rejoining with underscores, for example "A/B" becomes error_A_B.txt.
            sFilePath_2 = gsSystemPath & "\error_" & String.Join("_", txtName.Text().Split(IO.Path.GetInvalidFileNameChars())) & ".txt"
        End If
        ' Deleting an earlier copy and then copying with overwrite means the attachment always
        ' holds the current log.
        If IO.File.Exists(sFilePath_2) Then
            IO.File.Delete(sFilePath_2)
        End If
        If IO.File.Exists(sFilePath_1) Then
            IO.File.Copy(sFilePath_1, sFilePath_2, True)
        End If

        sAttachmentPath_1 = gsSystemPath & "\messages.txt"
        If IO.File.Exists(sAttachmentPath_1) Then
            ' Same sanitizing scheme as the error log, giving messages_<name>.txt.
            sAttachmentPath_2 = gsSystemPath & "\messages_" & String.Join("_", txtName.Text().Split(IO.Path.GetInvalidFileNameChars())) & ".txt"
        End If
        If IO.File.Exists(sAttachmentPath_2) Then
            IO.File.Delete(sAttachmentPath_2)
        End If
        If IO.File.Exists(sAttachmentPath_1) Then
            IO.File.Copy(sAttachmentPath_1, sAttachmentPath_2, True)
        End If

        If gbInternetConnection Then

            Try

                Cursor = Cursors.WaitCursor

                'Set the body of the message
                sBodyText = "  Date: " & Today.ToShortDateString & "<br />"
                sBodyText = sBodyText & "  Registered Owner: " & sRegOwner & "<br />"
                sBodyText = sBodyText & "  Telephone: " & sTelephone & "<br />"
                sBodyText = sBodyText & "  Email: " & sEmail & "<br />"
                sBodyText = sBodyText & "  License ID: " & txtLicenseID.Text & "<br />"
                sBodyText = sBodyText & "  Windows Version: " & gsWinVer & "<br />"
                sBodyText = sBodyText & "  Cameo Version: " & sVersion & "<br />"
                sBodyText = sBodyText & "  Last Update: " & sUpdate & "<br />"
                sBodyText = sBodyText & "  Cameo Module: " & sModule & "<br /><br />"
                ' Empty sections are left out of the body. HTML-encoding stops user text from
                ' becoming markup, and CRLF is replaced before lone LF so each line break becomes
                ' exactly one <br />; for example "a<b" followed by CRLF becomes "a&lt;b<br />".
                If sErrors.Length > 0 Then
                    sBodyText = sBodyText & "  Error Messages: " & System.Net.WebUtility.HtmlEncode(sErrors).Replace(vbCrLf, "<br />").Replace(vbLf, "<br />") & "<br /><br />"
                End If
                If sComments.Length > 0 Then
                    sBodyText = sBodyText & "  Comments: " & System.Net.WebUtility.HtmlEncode(sComments).Replace(vbCrLf, "<br />").Replace(vbLf, "<br />") & "<br /><br />"
                End If

                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "<div>&nbsp;</div>"

                ' Create the email message
                Using email As New System.Net.Mail.MailMessage()

                ' Attach the error log to the email, if it exists
                If IO.File.Exists(sFilePath_2) Then
                    ' Attaches the name-specific copy rather than error.txt itself.
                    Dim attachment As New System.Net.Mail.Attachment(sFilePath_2)
                    email.Attachments.Add(attachment)
                End If
                If IO.File.Exists(sAttachmentPath_2) Then
                    email.Attachments.Add(New System.Net.Mail.Attachment(sAttachmentPath_2))
                End If

                ' Set the recipient of the email
                email.To.Add("tickets@examplesoftware.example")

                ' Set the sender and the display name for this application
                email.From = New System.Net.Mail.MailAddress(sEmail, txtName.Text)

                ' Set the CC to the user sending the message
                email.CC.Add(sEmail)

                ' Set the subject and body of the email
                email.Subject = "Cameo v8 Support Ticket"
                ' The body uses <br /> and div tags, so IsBodyHtml must stay True or the tags
                ' appear as plain text.
                email.Body = sBodyText
                email.IsBodyHtml = True

                ' Create the SMTP client to send the email
                Using smtpClient As New System.Net.Mail.SmtpClient("mail.examplesoftware.example")
                ' The server is contacted over SSL with fixed network credentials; failures
                ' surface as exceptions caught below.
                smtpClient.EnableSsl = True
                smtpClient.Credentials = New System.Net.NetworkCredential("<smtp-user>", "<smtp-password>")

                ' Send the email
                smtpClient.Send(email)
                End Using
                End Using

                ' Shown only after Send returns without throwing; the text tells the user about
                ' the CC copy sent to their own address.
                sMsg = "Your support ticket has been sent to Example Software Technical Support." & vbCrLf & vbCrLf &
                    " A copy of this email has also been sent to your email address listed on this form.  If you do not receive this email, then your email address is likely incorrect." & vbCrLf & vbCrLf &
                    " Please allow one business day for a reply."
                iResponse = CustomBox(sMsg, 1)

            Catch ex As Exception

                ' Any exception from building, attaching or sending falls back to the text-file
                ' report, so a mail failure still leaves the user a way to contact support.
                CreateSupportEmail()

            Finally

                Cursor = Cursors.Default
                ' Runs on success and on failure, closing the form after either report.
                Me.Dispose()

            End Try

        Else

            CreateSupportEmail()

        End If

    End Sub

    ''' <summary>
    ''' Builds the same fields as the email in plain text with Environment.NewLine breaks, saves
    ''' them to TechSupport.txt, shows instructions, and then opens the file.
    ''' </summary>
    Private Sub CreateSupportEmail()

        Dim sBodyText As String
        Dim sFilePath As String = gsSystemPath & "\TechSupport.txt"
        Dim sEmail As String
        Dim sText As String
        Dim swTech As IO.StreamWriter
        Dim sSourcePath As String = ""
        Dim sSourcePath_2 As String = ""

        sRegOwner = txtName.Text.Trim
        sTelephone = txtTelephone.Text.Trim
        sEmail = txtEmail.Text.Trim
        ' Writes the box value back into the global Windows version, so later readers of gsWinVer
        ' see the trimmed form text.
        gsWinVer = txtWindowsVersion.Text.Trim

        sVersion = txtVersion.Text.Trim()
        sUpdate = txtLastUpdate.Text.Trim()
        sModule = txtModule.Text.Trim()
        sErrors = txtErrors.Text.Trim()
        sComments = txtComments.Text.Trim()

        Try

            sBodyText = "Send this document and any error messages to help@examplesoftware.example" & Environment.NewLine
            sBodyText = sBodyText & Environment.NewLine
            sBodyText = sBodyText & "Date: " & Today.ToShortDateString() & Environment.NewLine
            sBodyText = sBodyText & "Registered Owner: " & sRegOwner & Environment.NewLine
            sBodyText = sBodyText & "Telephone: " & sTelephone & Environment.NewLine
            sBodyText = sBodyText & "Email: " & sEmail & Environment.NewLine
            sBodyText = sBodyText & "License ID: " & txtLicenseID.Text.Trim & Environment.NewLine
            sBodyText = sBodyText & "Windows Version: " & gsWinVer & Environment.NewLine
            sBodyText = sBodyText & "Cameo Version: " & sVersion & Environment.NewLine
            sBodyText = sBodyText & "Last Update: " & sUpdate & Environment.NewLine
            sBodyText = sBodyText & "Cameo Module: " & sModule & vbNewLine & vbNewLine
            If sErrors.Length > 0 Then
                sBodyText = sBodyText & "Error Messages: " & sErrors & Environment.NewLine & Environment.NewLine
            End If
            If sComments.Length > 0 Then
                sBodyText = sBodyText & "Comments: " & sComments & Environment.NewLine
            End If

            ' The old file is deleted before the writer opens in append mode, so the file holds
            ' only this report.
            If IO.File.Exists(sFilePath) Then
                System.IO.File.Delete(gsSystemPath & "\TechSupport.txt")
            End If

            swTech = New IO.StreamWriter(sFilePath, True)

            ' The inner Finally closes the writer even when WriteLine throws, releasing the file
            ' before the outer handler runs.
            Try
                With swTech
                    'Write data to the file
                    sText = sBodyText
                    .WriteLine(sText)
                End With
            Finally
                'Close the file
                swTech.Close()
            End Try

            If IO.File.Exists(sSourcePath) Then
                System.Diagnostics.Process.Start(sSourcePath)
            End If
            If IO.File.Exists(sSourcePath_2) Then
                System.Diagnostics.Process.Start(sSourcePath_2)
            End If

            sMsg = "To contact technical support, attach this Notepad file to an email or copy and paste the information into an email and send to help@examplesoftware.example." & vbNewLine & vbNewLine
            sMsg = sMsg & "If you are receiving any error messages, please also attach the error.txt file." & vbNewLine & vbNewLine
            sMsg = sMsg & "Please allow 24 hours for a reply.  If you do not receive a reply within 24 hours, please contact us again." & vbNewLine & vbNewLine
            sMsg = sMsg & "Check your Task Bar at the bottom of your screen for the Notepad file."
            iResponse = CustomBox(sMsg, 1)

            ' Opens the saved report with the shell's default .txt program after the instructions
            ' have been shown.
            If IO.File.Exists(gsSystemPath & "\TechSupport.txt") Then
                System.Diagnostics.Process.Start(gsSystemPath & "\TechSupport.txt")
            End If


        Catch ex As Exception

            'Error Handler
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Passes the method name and exception to GeneralError rather than letting the error
            ' reach the caller.
            GeneralError(sProcName, ex)

        End Try

    End Sub

End Class
