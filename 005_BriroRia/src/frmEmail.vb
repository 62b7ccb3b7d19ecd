' Collects a user's contact details and notes and sends either a style summary or a measurement
' chart to a support mailbox, choosing the mode from gsSendFlag as set before the form opens. Load
' stores the connection check in gbInternetConnection, fills the text boxes from udtGlobal and
' hides the picker button that doesn't fit the mode. btnSend then routes to SendChart or
' SendSummary, each of which validates fields, builds an HTML body and sends over SMTP with SSL,
' attaching any file picked through btnChart or btnSummary. When there is no connection or sending
' throws, the matching Create...Email method writes a plain text file for the user to send by hand
' and opens it.
Imports System.IO
Imports System.Net.Mail

Public Class frmEmail

    ''' <summary>
    ''' Shared message buffer: every method fills it just before passing it to CustomBox.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private sEmailTo As MailAddress
    ''' <summary>
    ''' Full path of a chart picked in btnChart_ItemClick. It stays Nothing until a pick, and in
    ''' that case SendChart falls back to sChartPDF.
    ''' </summary>
    Private sChartAttached As String
    ''' <summary>
    ''' Full path picked in btnSummary_ItemClick. It stays Nothing until a pick, and then
    ''' SendSummary attaches only the database copy.
    ''' </summary>
    Private sSummaryAttached As String
    ''' <summary>
    ''' Field initializers run in declaration order when the form is constructed, so these folders
    ''' must be declared before sChartPDF, which builds on sChartsPath.
    ''' </summary>
    Private sChartsPath As String = gsSystemPath & "\Charts\"
    Private sSummaryPath As String = gsSystemPath & "\Summaries\"
    ''' <summary>
    ''' Fixed when the form instance is created, so a later change to udtMeas.ChartName is not seen
    ''' here. For a chart named Front this is the Charts folder plus Front_Chart.pdf.
    ''' </summary>
    Private sChartPDF As String = sChartsPath & udtMeas.ChartName & "_Chart.pdf"

    Private Sub frmEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        gsHelpFlag = Me.Name
        ' The result goes into the global flag, and both send methods read that flag instead of
        ' checking again. A connection that drops or returns after loading is therefore not
        ' noticed.
        gbInternetConnection = IsConnectionAvailable()
        If gbInternetConnection = True Then
        Else
            ' Only a warning: the form still opens, and a later send goes straight to the text
            ' file fallback.
            sMsg = "An internet connection was not found." & "  " & "If this computer can be connected to the internet, you need to connect first and then try sending your summary or chart."
            CustomBox(sMsg, 1)
        End If
        ' Each box is prefilled only when the stored value is non-empty; otherwise it keeps its
        ' designed content.
        If udtGlobal.Name <> vbNullString Then
            txtName.Text = udtGlobal.Name
        End If
        If udtGlobal.Telephone <> vbNullString Then
            txtTelephone.Text = udtGlobal.Telephone
        End If
        If udtGlobal.Email <> vbNullString Then
            txtEmail.Text = udtGlobal.Email
        End If
        ' Used as the To address only by SendChart; SendSummary adds its recipient directly.
        sEmailTo = New MailAddress("support@supportdesk.example")
        ' Any flag other than these two leaves the caption, link text and both picker buttons as
        ' designed.
        If gsSendFlag = "frmSummary" Then
            lnkOpen.Text = "Open Summaries Folder"
            Me.Text = "Send Summary"
            txtChart.ReadOnly = True
            txtChart.Text = udtMeas.ChartName
            txtStyleName.ReadOnly = True
            txtStyleName.Text = udtStyle.StyleName
            txtChart.Enabled = False
            ' Summary mode hides the chart picker, so the chart name comes only from udtMeas,
            ' while the style name can still be filled through btnSummary.
            btnChart.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ElseIf gsSendFlag = "frmMeasure" Then
            lnkOpen.Text = "Open Charts Folder"
            Me.Text = "Send Chart"
            txtChart.ReadOnly = True
            txtChart.Text = udtMeas.ChartName
            ' Chart mode disables the style name box and hides the summary picker, since SendChart
            ' never reads the style name.
            txtStyleName.Enabled = False
            btnSummary.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If
    End Sub

    ''' <summary>
    ''' Checks email, its format, telephone, style name and chart name in that order and stops at
    ''' the first failure with a message, leaving the form open for correction. Without a connection
    ''' it goes straight to CreateSummaryEmail.
    ''' </summary>
    Private Sub SendSummary()

        Dim sBody As String
        Dim sEmailFrom As String
        ' Lets pending UI messages run before the slower work below.
        Application.DoEvents()
        If gbInternetConnection = True Then
            If txtEmail.Text = vbNullString Then
                sMsg = "Please enter your email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            sEmailFrom = txtEmail.Text
            If IsValidEmailFormat(sEmailFrom) = False Then
                sMsg = "Please enter a valid email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If txtTelephone.Text = vbNullString Then
                sMsg = "Please enter your telephone number."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If txtStyleName.Text = vbNullString Then
                sMsg = "Please enter the style name to check."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If txtChart.Text = vbNullString Then
                sMsg = "Please enter the measurement chart to check."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim sFileRrzCameoCharts As String = gsSystemPath & "\Databases\" & udtGlobal.Program & "Charts" & gsChartsExt
                ' The charts database is copied to a name built from the user's name. For txtName
                ' Ann this is the Program value, an underscore, Ann, then gsChartsExt.
                Dim sFileRrzCameoChartsxNew As String = gsSystemPath & "\Databases\" & udtGlobal.Program & "_" & txtName.Text & gsChartsExt
                ' The True argument overwrites a copy left by an earlier send. If the source is
                ' missing, no copy is made, and unless an older copy exists the Attachment
                ' constructor below cannot open the file, throws, and the Catch falls back to the
                ' text file.
                If File.Exists(sFileRrzCameoCharts) = True Then System.IO.File.Copy(sFileRrzCameoCharts, sFileRrzCameoChartsxNew, True)
                sBody = "<div><strong>Name:  </strong>" & txtName.Text & "</div>"
                sBody = sBody & "<div><strong>Email:  </strong>" & txtEmail.Text & "</div>"
                sBody = sBody & "<div><strong>Telephone:  </strong>" & txtTelephone.Text & "</div>"
                sBody = sBody & "<div><strong>Style Name:  </strong>" & txtStyleName.Text & "</div>"
                sBody = sBody & "<div><strong>Measurement Chart:  </strong>" & txtChart.Text & "</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                sBody = sBody & "<div>" & txtNotes.Text & "</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                Using Mail As New MailMessage
                Dim StyleSummary As New System.Net.Mail.Attachment(sFileRrzCameoChartsxNew) 'path to file
                Mail.To.Add("support@supportdesk.example")
                Mail.From = New MailAddress(sEmailFrom, txtName.Text)
                Mail.CC.Add("fitting@supportdesk.example")
                Mail.Subject = "Cameo v8 Style Summary"
                Mail.Body = sBody
                Mail.IsBodyHtml = True 'set to true for html format
                ' And evaluates both sides, but File.Exists returns False for Nothing, so an
                ' unpicked summary just skips this attachment.
                If sSummaryAttached <> vbNullString And File.Exists(sSummaryAttached) = True Then
                    Dim att As New System.Net.Mail.Attachment(sSummaryAttached)
                    Mail.Attachments.Add(att)
                End If
                ' The database copy is added after any picked summary, so it is the last
                ' attachment.
                Mail.Attachments.Add(StyleSummary)
                Dim SmtpServer As New SmtpClient("mail.supportdesk.example")
                SmtpServer.EnableSsl = True
                ' The server's login comes from the mailSettings of the program's .config file.
                With SmtpServer
                    .Send(Mail)
                End With
                End Using
                sMsg = "Your style summary has been sent to Vendor Technical Support.  Please allow one business day for a reply."
                CustomBox(sMsg, 1)
            Catch ex As Exception
                'fall back to a text file the user sends by hand
                CreateSummaryEmail()
            Finally
                ' Finally also runs after the Catch fallback, so the form is disposed after a
                ' successful send and after the text file route alike. Only the no-connection
                ' branch below leaves it open.
                Me.Cursor = Cursors.Default
                Dispose()
            End Try

        Else
            'fall back to a text file the user sends by hand
            CreateSummaryEmail()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as SendSummary, but it validates only email, its format and telephone, so an empty
    ''' chart name still sends.
    ''' </summary>
    Private Sub SendChart()

        Dim sBody As String
        Dim sEmailFrom As String
        Application.DoEvents()
        If gbInternetConnection = True Then
            If txtEmail.Text = vbNullString Then
                sMsg = "Please enter your email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            sEmailFrom = txtEmail.Text
            If IsValidEmailFormat(sEmailFrom) = False Then
                sMsg = "Please enter a valid email address."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If txtTelephone.Text = vbNullString Then
                sMsg = "Please enter your telephone number."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            Try
                Me.Cursor = Cursors.WaitCursor
                sBody = "<div><strong>Name:  </strong>" & txtName.Text & "</div>"
                sBody = sBody & "<div><strong>Email:  </strong>" & txtEmail.Text & "</div>"
                sBody = sBody & "<div><strong>Telephone:  </strong>" & txtTelephone.Text & "</div>"
                sBody = sBody & "<div><strong>Chart Name:  </strong>" & txtChart.Text & "</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                sBody = sBody & "<div>" & txtNotes.Text & "</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                sBody = sBody & "<div>&nbsp;</div>"
                Using Mail As New MailMessage
                ' Recipient comes from the field set in Load.
                Mail.To.Add(sEmailTo)
                Mail.From = New MailAddress(sEmailFrom, txtName.Text)
                Mail.CC.Add("fitting@supportdesk.example")
                Mail.Subject = "Cameo v8 Measurement Chart"
                Mail.Body = sBody
                Mail.IsBodyHtml = True 'set to true for html format
                ' A picked chart wins. Otherwise the default PDF named from udtMeas at form
                ' creation is used, and if neither file exists the message goes with no
                ' attachment.
                If sChartAttached <> vbNullString And File.Exists(sChartAttached) = True Then
                    Dim att As New System.Net.Mail.Attachment(sChartAttached)
                    Mail.Attachments.Add(att)
                ElseIf File.Exists(sChartPDF) = True Then
                    Dim att As New System.Net.Mail.Attachment(sChartPDF)
                    Mail.Attachments.Add(att)
                End If
                Using SmtpServer As New SmtpClient("mail.supportdesk.example")
                SmtpServer.EnableSsl = True
                ' The server's login comes from the mailSettings of the program's .config file.
                With SmtpServer
                    .Send(Mail)
                End With
                End Using
                End Using
                ' The confirmation names udtGlobal.Name, not the name typed into txtName.
                sMsg = "Your measurement chart for " & udtGlobal.Name & " " & "has been sent to Vendor Technical Support.  Please allow 24 hours for a reply."
                CustomBox(sMsg, 1)
            Catch ex As Exception
                'fall back to a text file the user sends by hand
                CreateChartEmail()
            Finally
                Me.Cursor = Cursors.Default
                ' As in SendSummary, the form is disposed after both success and the fallback.
                Dispose()
            End Try
        Else
            'fall back to a text file the user sends by hand
            CreateChartEmail()
        End If

    End Sub

    ''' <summary>
    ''' Repeats the email and telephone checks because it is also reached directly when there is no
    ''' connection. A failed check returns without writing anything.
    ''' </summary>
    Private Sub CreateChartEmail()

        Dim sText As String = ""
        If txtEmail.Text = vbNullString Then
            sMsg = "Please enter your email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Dim sEmailFrom As String = txtEmail.Text
        Dim sPathNFile As String
        If IsValidEmailFormat(sEmailFrom) = False Then
            sMsg = "Please enter a valid email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        If txtTelephone.Text = vbNullString Then
            sMsg = "Please enter your telephone number."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            sText = sText & "Send this document and your measurement chart to support@supportdesk.example" & Environment.NewLine
            sText = sText & Environment.NewLine
            sText = sText & "Cameo v8 Measurement Chart" & Environment.NewLine
            sText = sText & "Last Update:  " & udtGlobal.LastUpdate & Environment.NewLine & Environment.NewLine
            sText = sText & "Name:  " & txtName.Text & Environment.NewLine
            sText = sText & "Telephone:  " & txtTelephone.Text & Environment.NewLine
            sText = sText & "Email:  " & txtEmail.Text & Environment.NewLine
            sText = sText & "Chart Name:  " & txtChart.Text & Environment.NewLine
            sText = sText & Environment.NewLine
            sText = sText & txtNotes.Text & Environment.NewLine
            'Write the chart request text file
            sPathNFile = sChartsPath & "chart.txt"
            ' The writer below opens in append mode, so deleting first keeps the file holding only
            ' the current request.
            If File.Exists(sPathNFile) = True Then File.Delete(sPathNFile)
            Using sw As New StreamWriter(sPathNFile, True)
                ' WriteLine adds one more line break after the text, which already ends in one.
                sw.WriteLine(sText)
            End Using
            sMsg = "To send your measurement chart, attach this Notepad file - chart.txt - to an email or copy and paste the information into an email and send to support@supportdesk.example." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please also be certain to attach the correct measurement chart document to your email.  This document can be found in the " & gsSystemPath & "\Charts folder." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please check your email including any spam or junk mail folders to retrieve a reply." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please allow 24 hours for a reply." & "  " & "If you do not receive a reply within 24 hours, please contact us again." & vbCrLf & vbCrLf
            sMsg = sMsg & "Check your Task Bar at the bottom of your screen for the Notepad file."
            CustomBox(sMsg, 1)
            ' The folder window opens so the user can find the chart to attach alongside the text
            ' file.
            Process.Start("explorer.exe", sChartsPath)
            If File.Exists(sPathNFile) = True Then
                ' Started by its path alone, so Windows opens it with the program associated with
                ' .txt files.
                Process.Start(sPathNFile)
            End If
        Catch ex As Exception
            ' The method's own name is passed to GeneralError so the report shows where the
            ' failure happened.
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the same five fields as SendSummary in the same order, then writes summary.txt in the
    ''' Summaries folder.
    ''' </summary>
    Private Sub CreateSummaryEmail()

        Dim sText As String = ""
        If txtEmail.Text = vbNullString Then
            sMsg = "Please enter your email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Dim sEmailFrom As String = txtEmail.Text
        Dim sPathNFile As String
        If IsValidEmailFormat(sEmailFrom) = False Then
            sMsg = "Please enter a valid email address."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        If txtTelephone.Text = vbNullString Then
            sMsg = "Please enter your telephone number."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        If txtStyleName.Text = vbNullString Then
            sMsg = "Please enter the style name to check."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        If txtChart.Text = vbNullString Then
            sMsg = "Please enter the measurement chart to check."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            sText = sText & "Send this document and your style summary to support@supportdesk.example" & Environment.NewLine
            sText = sText & Environment.NewLine
            sText = sText & "Cameo v8 Style Summary" & Environment.NewLine
            sText = sText & "Last Update:  " & udtGlobal.LastUpdate & Environment.NewLine & Environment.NewLine
            sText = sText & "Name:  " & txtName.Text & Environment.NewLine
            sText = sText & "Telephone:  " & txtTelephone.Text & Environment.NewLine
            sText = sText & "Email:  " & txtEmail.Text & Environment.NewLine
            sText = sText & "Chart Name:  " & txtChart.Text & Environment.NewLine
            sText = sText & "Style Name:  " & txtStyleName.Text & Environment.NewLine
            sText = sText & Environment.NewLine
            sText = sText & txtNotes.Text & Environment.NewLine
            ' Unlike CreateChartEmail, the folder window opens before the text file is written, so
            ' it stays open even if writing fails.
            Process.Start("explorer.exe", sSummaryPath)
            'Write the summary request text file
            sPathNFile = sSummaryPath & "summary.txt"
            ' Deleted first because the writer appends, as in CreateChartEmail.
            If File.Exists(sPathNFile) = True Then File.Delete(sPathNFile)
            Using sw As New StreamWriter(sPathNFile, True)
                sw.WriteLine(sText)
            End Using
            sMsg = "To send your style summary, attach this Notepad file - summary.txt - to an email or copy and paste the information into an email and send to support@supportdesk.example." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please also be certain to attach the correct style summary document to your email.  This document can be found in the " & gsSystemPath & "\Summaries - Garment Type folder" & vbCrLf & vbCrLf
            sMsg = sMsg & "Please check your email including any spam or junk mail folders to retrieve a reply." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please allow 24 hours for a reply." & "  " & "If you do not receive a reply within 24 hours, please contact us again." & vbCrLf & vbCrLf
            sMsg = sMsg & "Check your Task Bar at the bottom of your screen for the Notepad file."
            CustomBox(sMsg, 1)
            If File.Exists(sPathNFile) = True Then
                Process.Start(sPathNFile)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only the exact flag frmMeasure sends a chart; every other value, including an empty one,
    ''' takes the summary path.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.ItemClick

        Select Case gsSendFlag
            Case "frmMeasure"
                SendChart()
                Exit Sub
            Case Else
                SendSummary()
                Exit Sub
        End Select

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' Clears the mode before disposing, then sets gsFormFlag before ShowForm is called.
        gsSendFlag = ""
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub lnkOpen_Click_1(sender As Object, e As EventArgs) Handles lnkOpen.Click

        ' With no recognised mode, the system root folder opens instead.
        Select Case gsSendFlag
            Case "frmSummary"
                Process.Start("explorer.exe", sSummaryPath)
                Exit Select
            Case "frmMeasure"
                Process.Start("explorer.exe", sChartsPath)
                Exit Select
            Case Else
                Process.Start("explorer.exe", gsSystemPath)
        End Select

    End Sub

    ''' <summary>
    ''' Cancelling leaves the previous pick and the style name unchanged. On OK the picked path is
    ''' kept for SendSummary, and the style name box shows the file name without its extension, so
    ''' Blouse_A.pdf gives Blouse_A.
    ''' </summary>
    Private Sub btnSummary_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSummary.ItemClick
        Dim sPath As String = gsSystemPath & "\Summaries\"
        Try
            CD1.DefaultExt = ".PDF"
            ' Both PDF and DOCX summaries can be attached, while the chart picker offers only PDF.
            CD1.Filter = "Adobe Reader (*.PDF)|*.PDF|Word Doc (*.DOCX)|*.DOCX"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            CD1.InitialDirectory = sPath
            If (CD1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                sSummaryAttached = CD1.FileName
                txtStyleName.Text = GetFileNameWithoutExtension(sSummaryAttached)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The pick replaces sChartPDF as SendChart's attachment and sets txtChart, which is read-only
    ''' in chart mode, so this button is the only way to change the chart name there.
    ''' </summary>
    Private Sub btnChart_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnChart.ItemClick
        Dim sPath As String = sChartsPath
        Try
            CD1.DefaultExt = ".PDF"
            CD1.Filter = "Adobe Reader (*.PDF)|*.PDF"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            CD1.InitialDirectory = sPath
            If (CD1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                sChartAttached = CD1.FileName
                txtChart.Text = GetFileNameWithoutExtension(sChartAttached)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        End Try
    End Sub

End Class
