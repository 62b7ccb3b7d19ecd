''' <summary>
''' Lets the user see which modules are licensed, activate them online or with a phone-issued code,
''' request a code by email, and deactivate the program either to move it or to return it. Load
''' works out two numbers: a session code, generated or decrypted from udtGlobal.SessionCode, and a
''' computer number derived from the machine name. They are kept in iSessionCode and iCompNo, shown
''' as System ID and Computer ID, and passed to both activation paths. A successful activation saves
''' a license record and rebuilds the module list, while both deactivation paths delete the INI
''' file, write Deactivation.txt and end the process. Most values come from the shared udtGlobal and
''' udtModules records, and sMsg is one buffer reused for every message.
''' </summary>
Public Class frmModules

    ''' <summary>
    ''' Copies of the two label texts taken when an email request is built, and the typed activation
    ''' code handed from the unlock handler to PhoneActivate.
    ''' </summary>
    Private sSystemID As String, sComputerID As String, sActivationCode As String
    ''' <summary>
    ''' Shared message buffer; each handler overwrites it right before showing it, so no text
    ''' carries over between messages.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' Holds the last CustomBox answer from a deactivation prompt; only an answer of 2 lets a
    ''' deactivation go ahead.
    ''' </summary>
    Private iResponse As Integer
    ''' <summary>
    ''' sUserPW stays Nothing in this class and is passed as the key argument when the stored
    ''' session code is decrypted. iSessionCode and iCompNo are set in Load and fed to both
    ''' activation paths. iSessionCode is reset to 0 after a successful online activation or after
    ''' any code the validator accepts.
    ''' </summary>
    Private sUserPW As String = Nothing, iSessionCode As Integer, iCompNo As Integer

    Private Sub frmModules_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Try

            'populate formatted name boxes
            If udtGlobal.LicenseID > 0 Then txtLicenseID.Text = udtGlobal.LicenseID.ToString
            ' The online and phone pages each have their own ID and password boxes, both filled
            ' from the same stored values; a zero ID or empty password leaves the boxes as
            ' designed so the user types them in.
            If udtGlobal.LicenseID > 0 Then txtPLicenseID.Text = udtGlobal.LicenseID.ToString
            If udtGlobal.LicensePW <> "" Then txtLicensePW.Text = udtGlobal.LicensePW
            If udtGlobal.LicensePW <> "" Then txtPLicensePW.Text = udtGlobal.LicensePW

            'load currently activated modules
            LoadActivateModulesList()

            ' The move, return, both unlock, email and phone buttons are usable only in retail
            ' mode; otherwise the form just shows the module list.
            btnMove.Enabled = gbRetailMode
            btnRMA.Enabled = gbRetailMode
            btnUnlockOnline.Enabled = gbRetailMode
            btnUnlockPhone.Enabled = gbRetailMode
            btnEmail.Enabled = gbRetailMode
            btnPhone.Enabled = gbRetailMode

            'get session code
            If udtGlobal.SessionCode = "" Then
                ' With no stored session code a new one is generated; otherwise the stored value
                ' is decrypted and reused.
                iSessionCode = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode1Value()
            Else
                iSessionCode = DecryptString128Bit(udtGlobal.SessionCode, sUserPW)
            End If

            ' The computer number is derived from System.Environment.MachineName; a result of 0 is
            ' treated below as a failure.
            iCompNo = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(System.Environment.MachineName)

            ' Labels are written only for positive values, so zero leaves the designer text in
            ' place; the email request later copies whatever these labels show.
            If iCompNo > 0 Then lblComputerID.Text = iCompNo.ToString
            If iSessionCode > 0 Then lblSystemID.Text = iSessionCode.ToString

            ' Without a computer number no activation can run, so the form reports it, points
            ' gsFormFlag back at the welcome form, shows it and disposes itself; the handler then
            ' falls through to its end with the form already disposed.
            If iCompNo = 0 Then
                sMsg = "There was an error generating the necessary information to activate this program and the program cannot activated at this time.  Please contact technical support for assistance."
                CustomBox(sMsg, 1)
                gsFormFlag = "frmWelcome"
                ShowForm()
                Me.Dispose()
            End If

        Catch ex As Exception
            ' Any exception is reported with the handler's own name; the form still opens with
            ' whatever was filled in before the failure.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each time a tab is selected its boxes are refilled from udtGlobal, so anything typed into
    ''' them earlier is overwritten on the next visit. The first page needs no setup because Load
    ''' already filled it.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        'activate modules
        If e.Page Is tabAll.TabPages.Item(0) Then

            'move to new computer
        ElseIf e.Page Is tabAll.TabPages.Item(1) Then

            'lock info boxes
            txtLockName.Text = udtGlobal.Name
            ' Move page boxes; as on the first page, ID and password are filled only when they are
            ' set.
            txtLockEmail.Text = udtGlobal.Email
            If udtGlobal.LicenseID > 0 Then txtMove1.Text = udtGlobal.LicenseID.ToString
            If udtGlobal.LicensePW <> "" Then txtMove2.Text = udtGlobal.LicensePW

            'return for refund
        ElseIf e.Page Is tabAll.TabPages.Item(2) Then

            'return info boxes
            txtReturnName.Text = udtGlobal.Name
            txtReturnEmail.Text = udtGlobal.Email
            If udtGlobal.LicenseID > 0 Then txtReturn1.Text = udtGlobal.LicenseID.ToString
            If udtGlobal.LicensePW <> "" Then txtReturn2.Text = udtGlobal.LicensePW

            ' The warning is only shown. The return button stays enabled, and LockReturnProgram
            ' writes its file locally without needing a connection.
            If Not gbInternetConnection Then
                sMsg = "An internet connection was not found. If this computer can be connected to the internet, we recommend you do so before deactivating your program.  If not, you will need to telephone or fax your deactivation information Example Corp."
                CustomBox(sMsg, 1)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the module list from the udtModules flags, where image index 1 marks a licensed
    ''' module and 0 an unlicensed one. For example, with only MTF and GRD set, the entries get
    ''' indices 0,1,1,0,0,0,0,0 in the order added. Called from Load and after each successful
    ''' activation.
    ''' </summary>
    Private Sub LoadActivateModulesList()

        lstModules.Items.Clear()

        Dim iImageIndex As Integer
        ' iImageIndex starts at 0 from its declaration. Every later entry resets it first, and any
        ' new entry must do the same or it inherits the previous module's state.
        If udtModules.PDS Then iImageIndex = 1
        lstModules.Items.Add("Pattern Design", iImageIndex)

        iImageIndex = 0
        If udtModules.MTF Then iImageIndex = 1
        lstModules.Items.Add("Made to Fit", iImageIndex)

        iImageIndex = 0
        If udtModules.GRD Then iImageIndex = 1
        lstModules.Items.Add("Grading", iImageIndex)

        iImageIndex = 0
        If udtModules.VELROVEX Then iImageIndex = 1
        lstModules.Items.Add("Women's Daywear Library", iImageIndex)

        iImageIndex = 0
        If udtModules.FENTEVEX Then iImageIndex = 1
        lstModules.Items.Add("Women's Knits Library", iImageIndex)

        iImageIndex = 0
        If udtModules.BLB Then iImageIndex = 1
        lstModules.Items.Add("Women's Bodywear Library", iImageIndex)

        iImageIndex = 0
        If udtModules.CYVERA Then iImageIndex = 1
        lstModules.Items.Add("Men's Library", iImageIndex)

        iImageIndex = 0
        If udtModules.VELSANIA Then iImageIndex = 1
        lstModules.Items.Add("Children's Library", iImageIndex)

        ' Leaves no entry selected after the rebuild.
        lstModules.SelectedIndex = -1

    End Sub

    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        LockMoveProgram()
    End Sub

    ''' <summary>
    ''' One handler serves both unlock buttons. The button's Tag, converted with CInt, picks the
    ''' path, so a Tag other than 1 or 2 does nothing.
    ''' </summary>
    Private Sub btnUnlock(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlockOnline.Click, btnUnlockPhone.Click

        Select Case CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

            'online active
            Case 1

                OnlineActivate()

                'phone activate
            Case 2
                ' Either box empty stops here. Only the first box travels through sActivationCode;
                ' PhoneActivate reads the second straight from txtRegKey2.
                If txtRegKey1.Text = "" Or txtRegKey2.Text = "" Then
                    sMsg = "Please enter the activation code."
                    CustomBox(sMsg, 1)
                    txtRegKey1.Focus()
                Else
                    sActivationCode = txtRegKey1.Text
                    PhoneActivate()
                End If


        End Select

    End Sub

    ''' <summary>
    ''' Sends license ID, password, session code and computer number to ActivateOnline. The result
    ''' is written to udtModules.PDS before anything else, so a failed attempt clears that flag, and
    ''' this method shows no message on failure.
    ''' </summary>
    Private Sub OnlineActivate()

        Dim bSuccess As Boolean

        Try


            bSuccess = ActivateOnline(udtGlobal.LicenseID, udtGlobal.LicensePW, iSessionCode, iCompNo)

            udtModules.PDS = bSuccess

            If bSuccess Then
                ' On success the other module flags are refreshed, the used session code is
                ' dropped, and settings and the license record are saved. Only then is the list
                ' rebuilt, so its icons show the new flags.
                GetLicensedModules()
                iSessionCode = 0

                UpdateSettings()
                SaveLicenseRecord(iCompNo)

                'reload current activate modules list
                LoadActivateModulesList()

                sMsg = "Your new modules have been successfully activated."
                CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Validates the two codes from the phone page against the session code and computer number.
    ''' CInt on either box throws for text that is not a whole number in range. The Catch turns
    ''' error number 6 into a re-entry prompt and passes every other error to GeneralError.
    ''' </summary>
    Private Sub PhoneActivate()

        Dim iActivationCode As Integer, iRegKey2 As Integer
        Dim true_code_one As Integer = -1
        Dim bool_retval As Boolean
        Dim iSubCodeMask As Integer, istring As String = Nothing
        Dim iTriggerError As Integer
        Dim iIntegerVal As Integer

        Try

            iActivationCode = CInt(sActivationCode)
            iRegKey2 = CInt(txtRegKey2.Text)

            ' GetCodes is given istring and iSubCodeMask, and the mask is what reaches the
            ' validator.
            GetCodes(istring, iSubCodeMask)

            ' When the validator returns False nothing is shown and the session code is kept. When
            ' it returns True, iTriggerError is read to tell an accepted code from a rejected one.
            bool_retval = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.ValidateTriggerCode(iActivationCode, iRegKey2, iSessionCode, iCompNo, iSubCodeMask, iIntegerVal, iTriggerError, true_code_one)

            If bool_retval Then

                ' Only trigger result 28 counts as success; every other value is reported as an
                ' invalid code.
                Select Case iTriggerError
                    Case 28

                        SaveLicenseRecord(iCompNo)

                        'reload current activate modules list
                        LoadActivateModulesList()

                        sMsg = "Your new modules have been successfully activated."
                        CustomBox(sMsg, 1)

                    Case Else
                        sMsg = "You entered an invalid activation code.  Please contact technical support for assistance."
                        CustomBox(sMsg, 1)
                End Select

                ' The session code is cleared whenever the validator returns True, even for a code
                ' rejected above.
                iSessionCode = 0

            End If

        Catch ex As Exception

            Select Case Err.Number

                Case 6 'invalid number entered
                    sMsg = "An invalid activation code was entered.  Please re-enter"
                    CustomBox(sMsg, 1)


                Case Else
                    GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

            End Select

        End Try

    End Sub

    ''' <summary>
    ''' Requests an activation code by email. udtGlobal.Email must pass IsValidEmailFormat first
    ''' because it becomes the sender. The IDs are copied from the labels rather than from
    ''' iSessionCode and iCompNo, so they carry exactly what the user sees.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click

        Dim sBody As String = ""

        If Not IsValidEmailFormat(udtGlobal.Email) Then
            sMsg = "Please enter a valid email address."
            CustomBox(sMsg, 1)
        Else

            sSystemID = lblSystemID.Text
            sComputerID = lblComputerID.Text

            ' The notice is shown before sending is tried, so it appears even when sending fails
            ' and the text-file route is used.
            sMsg = "Activation via email may take up to 24 hours to complete.  Please check your email including any spam or junk mail folders to retrieve your activation code.  Your default email program should now open.  If not, copy all of the information on this screen and email to support@vendor.example."
            CustomBox(sMsg, 1)

            ' The body is HTML, with &nbsp; pairs padding the gap after each bold label. The
            ' computer line joins System ID and Computer ID with a dash; for example 4711 and 982
            ' give 4711-982.
            sBody = sBody & "<div><b>Date:&nbsp;&nbsp; </b>" & DateString & "</div>"
            sBody = sBody & "<div><b>Program:&nbsp;&nbsp; </b>" & udtGlobal.ProgramTitle & "</div>"
            sBody = sBody & "<div><b>Last Update:&nbsp;&nbsp; </b>" & udtGlobal.LastUpdate & "</div>"

            sBody = sBody & "<div><b>Name:&nbsp;&nbsp; </b>" & udtGlobal.Name & "</div>"
            sBody = sBody & "<div><b>Telephone:&nbsp;&nbsp;  </b>" & udtGlobal.Telephone & "</div>"
            sBody = sBody & "<div><b>Email:&nbsp;&nbsp;  </b>" & udtGlobal.Email & "</div>"
            sBody = sBody & "<div>&nbsp;</div>"

            sBody = sBody & "<div><b>Product Key:&nbsp;&nbsp; </b>" & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & "</div>"
            sBody = sBody & "<div><b>Computer ID:&nbsp;&nbsp; </b>" & sSystemID & "-" & sComputerID & "</div>"
            sBody = sBody & "<div>&nbsp;</div>"
            sBody = sBody & "<div>&nbsp;</div>"

            Try

                Dim msg As New System.Net.Mail.MailMessage()

                msg.To.Add("support@vendor.example")
                ' The sender is the user's own address and name; an address that MailAddress
                ' rejects throws here and leads to the fallback below.
                msg.From = New System.Net.Mail.MailAddress(udtGlobal.Email, udtGlobal.Name)
                msg.Bcc.Add("records@vendor.example")
                msg.Subject = udtGlobal.ProgramTitle & " Activation"

                msg.Body = sBody
                msg.IsBodyHtml = True


                ' Sent over SSL with fixed credentials, straight through SmtpClient rather than a
                ' local mail program.
                Dim smtp As New System.Net.Mail.SmtpClient("mail.vendor.example")

                smtp.EnableSsl = True
                smtp.Credentials = New System.Net.NetworkCredential("<SMTP_USER>", "<SMTP_PASSWORD>")

                smtp.Send(msg)

            Catch ex As Exception
                ' Any failure, from building the address to sending, switches to the file-based
                ' request instead of showing an error.
                CreateLicenseEmail()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Fallback for an email request: writes the same details as plain text to activation.txt in
    ''' gsSystemPath, opens the file and tells the user to send it. Unlike the HTML body, System ID
    ''' and Computer ID go on separate lines.
    ''' </summary>
    Private Sub CreateLicenseEmail()

        Dim sBody As String = ""
        sSystemID = lblSystemID.Text
        sComputerID = lblComputerID.Text

        Try

            sBody = sBody & "To receive your activation code, please email this document to support@vendor.example." & Environment.NewLine
            sBody = sBody & Environment.NewLine
            sBody = sBody & "Date:  " & DateString & Environment.NewLine
            sBody = sBody & "Program:  " & udtGlobal.ProgramTitle & Environment.NewLine
            sBody = sBody & "Last Update:  " & udtGlobal.LastUpdate & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Name:  " & udtGlobal.Name & Environment.NewLine
            sBody = sBody & "Telephone:  " & udtGlobal.Telephone & Environment.NewLine
            sBody = sBody & "Email:  " & udtGlobal.Email & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Product Key:  " & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & Environment.NewLine
            sBody = sBody & "System ID:  " & sSystemID & Environment.NewLine
            sBody = sBody & "Computer ID:  " & sComputerID & Environment.NewLine

            Dim sFile As String = gsSystemPath & "\activation.txt"
            ' The old file is deleted first, so the StreamWriter opened in append mode starts with
            ' an empty file and keeps only the current request.
            If System.IO.File.Exists(sFile) = True Then
                System.IO.File.Delete(sFile)
            End If

            Dim fs As New System.IO.StreamWriter(sFile, True)

            Try
                Dim sSave As String = sBody
                fs.WriteLine(sSave)
            Finally
                ' Finally closes the writer even if WriteLine throws, so the file is released
                ' before Process.Start opens it.
                fs.Close()
            End Try

            ' Process.Start is given the path only if the file exists, to open it for the user.
            If System.IO.File.Exists(sFile) Then
                System.Diagnostics.Process.Start(sFile)
            End If

            sMsg = "To receive your activation code, attach this Notepad file to an email or copy and paste the information into an email and send to support@vendor.example." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "Please check your email including any spam or junk mail folders to retrieve your activation code." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "Activation via email may take up to 24 hours to complete." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "If you have not received your activation code within 24 hours, please contact us again."
            CustomBox(sMsg, 1)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhone.Click
        sMsg = "You will need the System ID and Computer ID found on this screen and your Product Key to activate via telephone. Please call us at 555.010.0199.  Activation via telephone must be completed during our regular business hours M-F 9AM to 4:30PM CT."
        CustomBox(sMsg, 1)
    End Sub

    ''' <summary>
    ''' Switches from the online frame to the manual phone and email frame. It can only turn the
    ''' email button off, never on, so outside retail mode the button stays disabled as Load left
    ''' it.
    ''' </summary>
    Private Sub lblManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblManual.Click

        fraOnline.Visible = False
        fraPhone.Visible = True

        If Not gbInternetConnection Then btnEmail.Enabled = False

    End Sub

    Private Sub btnRMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRMA.Click
        LockReturnProgram()
    End Sub

    ''' <summary>
    ''' The form is disposed first, and the flag is settled before ShowForm is called. An empty
    ''' flag, or one still naming this form, sends the user to the welcome form instead of reopening
    ''' this one.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick

        Me.Dispose()

        'return to default start form if cancel button pressed
        If gsFormFlag = "" Or gsFormFlag = Me.Name Then
            gsFormFlag = "frmWelcome"
        End If

        'load return form
        ShowForm()

    End Sub

    ''' <summary>
    ''' The help form is shown and raised so it does not sit behind this form.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub lblProductKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductKey.Click

        sMsg = "Your product key can be found in the email you were sent upon purchase or by logging into your account in our webstore at https://store.vendor.example."
        sMsg = sMsg & " Go to Orders/View Order.  Your product key will be included with the receipt for the Cameo Pattern Design module." & ControlChars.NewLine
        CustomBox(sMsg, 1)

    End Sub

    ''' <summary>
    ''' Deactivates this install for a move to another computer. After confirmation it deletes the
    ''' INI file, builds a deactivation code, writes the code with instructions to Deactivation.txt,
    ''' shows the code, opens the file and ends the program.
    ''' </summary>
    Private Sub LockMoveProgram()

        ' EncryptDate is called before the confirmation, so it runs even when the user cancels.
        Dim sKey As String = EncryptDate()

        Dim sCode As String
        Dim sBody As String
        Dim sFile As String

        sMsg = "This command will deactivate your program and CANNOT be undone. Do you wish to continue?"
        iResponse = CustomBox(sMsg, 2)

        ' Only a CustomBox answer of 2 continues; any other answer leaves everything untouched.
        If iResponse = 2 Then

            'delete ini file
            Dim sINIFile As String = gsSystemPath & "\" & GetINIFile()
            ' Kill removes the INI file named by GetINIFile. This happens before the code is
            ' built, so the file is already gone if a later step throws.
            If System.IO.File.Exists(sINIFile) Then
                Kill(sINIFile)
            End If

            ' The code is LicenseID, ComputerID, the EncryptDate string and today's short date
            ' joined by dashes. For example, ID 1234 and computer 56 give 1234-56- followed by the
            ' key, a dash and the date in the current culture's short format, which may itself
            ' contain separators.
            sCode = udtGlobal.LicenseID & "-" & udtGlobal.ComputerID & "-" & sKey & "-" & Today.ToShortDateString

            'create activation body
            sBody = "Name: " & udtGlobal.Name & Environment.NewLine
            sBody = sBody & "Telephone: " & udtGlobal.Telephone & Environment.NewLine
            sBody = sBody & "eMail: " & udtGlobal.Email & Environment.NewLine & Environment.NewLine

            sBody = sBody & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
            sBody = sBody & "Product Key: " & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & Environment.NewLine
            sBody = sBody & "De-activation Code: " & sCode & Environment.NewLine & Environment.NewLine

            sBody = sBody & "Your program has been successfully de-activated." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Please send the De-activation Code to support@vendor.example so that we can reset your license record." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Once we have reset your license record, you can install and activate your program on your new computer." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Please note your Product Key.  You will need it for activation on the new computer." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Please review the Move Program articles in our Wiki at vendor.example for details on moving your program to a new computer." & Environment.NewLine & Environment.NewLine

            'save body to text file
            sFile = gsSystemPath & "\Deactivation.txt"

            ' Deleting first and then appending means the file holds only this deactivation text.
            ' The return path writes the same file name, so whichever runs last replaces the
            ' other.
            If System.IO.File.Exists(sFile) = True Then
                System.IO.File.Delete(sFile)
            End If

            Dim fs As New System.IO.StreamWriter(sFile, True)

            Try
                Dim sSave As String
                sSave = sBody
                fs.WriteLine(sSave)
            Finally
                fs.Close()
            End Try


            'Show message to user
            sMsg = "Your program has been successfully deactivated.  Your Deactivation Code is " & sCode & "." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to support@vendor.example." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "Once we receive your de-activation code, we will reset your license record." & ControlChars.NewLine & ControlChars.NewLine
            sMsg = sMsg & "Please note your Product Key.  You will need it for activation on the new computer." & ControlChars.NewLine & ControlChars.NewLine
            CustomBox(sMsg, 1)

            ' The saved file is opened, then End stops the whole program at once, so no further
            ' code in this form runs and it is not disposed normally.
            If System.IO.File.Exists(sFile) Then
                System.Diagnostics.Process.Start(sFile)
            End If

            End

        End If

    End Sub

    ''' <summary>
    ''' Deactivates the program for a refund. It follows the same sequence as LockMoveProgram, but
    ''' the code is labelled as an RMA number, an optional reason from txtReturn is included and the
    ''' refund instructions differ.
    ''' </summary>
    Private Sub LockReturnProgram()

        sMsg = "This command will deactivate your program and CANNOT be undone. Do you wish to continue?"
        iResponse = CustomBox(sMsg, 2)

        If iResponse = 2 Then

            Dim sINIFile As String = gsSystemPath & "\" & GetINIFile()
            If System.IO.File.Exists(sINIFile) Then
                Kill(sINIFile)
            End If

            ' The RMA number has the same form as the move code, LicenseID-ComputerID-key-date.
            ' Here EncryptDate runs only after the user confirms and the INI file is gone.
            Dim sKey As String = EncryptDate()
            Dim sCode As String = udtGlobal.LicenseID & "-" & udtGlobal.ComputerID & "-" & sKey & "-" & Today.ToShortDateString
            Dim sBody As String, sReason As String

            'create return deactivation body
            sBody = "Name: " & udtGlobal.Name & Environment.NewLine
            sBody = sBody & "Telephone: " & udtGlobal.Telephone & Environment.NewLine
            sBody = sBody & "eMail: " & udtGlobal.Email & Environment.NewLine & Environment.NewLine

            sBody = sBody & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
            sBody = sBody & "Product Key: " & udtGlobal.LicenseID & "-" & udtGlobal.LicensePW & Environment.NewLine
            sBody = sBody & "RMA #: " & sCode & Environment.NewLine

            ' The reason line, with its trailing blank line, appears only when txtReturn has text;
            ' without it the notes follow the RMA line directly.
            If txtReturn.Text <> "" Then
                sReason = txtReturn.Text
                sBody = sBody & "Reason for return: " & sReason & Environment.NewLine & Environment.NewLine
            End If

            sBody = sBody & "This is document contains your Return Authorization Number.  Please print this document for your records.  Refunds within the 15 day guarantee period WILL NOT be issued without this document." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "To receive a refund, email this document to support@vendor.example or call us at 555.010.0199.  " & Environment.NewLine & Environment.NewLine
            sBody = sBody & "The product de-activation code must be received by Example Corp. prior to the expiration of the 15 day guarantee period." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Your refund will be processed by us within three business days of receipt of this document and posted back to the credit card or PayPal account used to purchase the program." & Environment.NewLine & Environment.NewLine
            sBody = sBody & "Once we have processed your refund, we have NO control whatsoever over how long it will take your credit card company or PayPal to return your funds.  Check with your credit card company or PayPal for details." & Environment.NewLine & Environment.NewLine

            'save body to text file
            Dim sFile As String = gsSystemPath & "\Deactivation.txt"
            ' Same file name as the move path, deleted first so the writer starts fresh.
            If System.IO.File.Exists(sFile) = True Then
                System.IO.File.Delete(sFile)
            End If

            Dim fs As New System.IO.StreamWriter(sFile, True)
            Try
                Dim sSave As String
                sSave = sBody
                fs.WriteLine(sSave)
            Finally
                fs.Close()
            End Try

            'Show message to user
            sMsg = "Your program has been successfully de-activated." & vbNewLine & vbNewLine
            sMsg = sMsg & "If this program has been activated on more than one computer, you will need to complete the de-activation process on all other computers to receive a refund." & vbNewLine & vbNewLine
            sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & vbNewLine & vbNewLine
            sMsg = sMsg & "To receive a refund, you MUST email this document to support@vendor.example or call us at 555.010.0199." & vbNewLine & vbNewLine
            sMsg = sMsg & "Please print this document for your records." & vbNewLine & vbNewLine
            CustomBox(sMsg, 1)

            ' As in the move path, the file is opened and then End terminates the program, so
            ' control never returns to the form.
            If System.IO.File.Exists(sFile) Then
                System.Diagnostics.Process.Start(sFile)
            End If

            End

        End If

    End Sub

End Class
