' Runs a client-record screen: a list of client names, text fields that mirror the shared
' udtClient structure, a photo box, and a rich-text preview of a generated client worksheet.
' Opening a name splits it into first and last names, clears the form and fills the fields from
' the stored record. It then writes a .docx worksheet, which rtfEdit loads with the client's name
' in the footer. Saving copies the fields back into udtClient, updates or inserts the record,
' rebuilds the worksheet and exports it as a PDF. The bIsLoading flag lets code set checkboxes
' without their change handlers writing to the record or reloading the list.
Imports System.IO
Imports FocusedTextBox
Imports DevExpress.XtraBars
Public Class frmClients

#Region " Member Variables "
    Private sCustomerName As String
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Starts True so checkbox handlers fired while the form is being built do nothing; the load
    ''' and fill/clear routines lower it when they finish.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private sImagePath As String
    ''' <summary>
    ''' True after a stored record has been copied into the fields, False after ClearClientInfo.
    ''' </summary>
    Private bSaveClient As Boolean
    ''' <summary>
    ''' Index of the textbox last entered, taken from its Tag and used to pick the target in
    ''' ClickedTextBox; stays -1 until a wired textbox gets focus.
    ''' </summary>
    Private senderTag As Integer = -1
    ''' <summary>
    ''' Tag of the clicked context-menu item: 0 cut, 1 copy, 2 paste, 3 select all.
    ''' </summary>
    Private menuTag As Integer = -1
    ''' <summary>
    ''' Worksheet path built from gsSystemPath when the form is created; a save replaces it through
    ''' GetDOCXPath, so later open and print calls use whatever path the last save set.
    ''' </summary>
    Dim sFileName As String = gsSystemPath & "\Contents\Summary\Client.docx"
#End Region

#Region " Form Events "
    ''' <summary>
    ''' ShowAllClients is set before LoadClientsListBox so the first fill uses it, and chkActive is
    ''' set while bIsLoading is still True so its handler does not reload the list a second time.
    ''' </summary>
    Private Sub frmClients_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtDateCreated.Text = GetDate(Today.Date.ToString) 'convert date to MM-dd-yyyy format
            udtClient.ChartActive = True
            udtShow.ShowAllClients = True

            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadClientControlArrays() 'create txtbox control arrays for clicked mouse (cut, copy, paste)
            LoadClientsListBox()

            ' No selection at start, so the fields stay blank until the user opens a name.
            lstClients.SelectedIndex = -1
            chkActive.Checked = udtShow.ShowAllClients

            ' The preview is read-only when gbReleaseMode is True and editable otherwise.
            rtfEdit.ReadOnly = gbReleaseMode
            bIsLoading = False
        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            ' Repeated here because an exception would skip the earlier reset and leave every
            ' checkbox handler disabled.
            bIsLoading = False
        End Try
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Expects udtClient.FirstName and LastName to be set already; LoadClientRecord fills the rest
    ''' of the structure, which is then copied into the controls.
    ''' </summary>
    Private Sub GetClientRecord()
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"

        Try
            LoadClientRecord()          'update ClientRecord structure 
            txtFirstName.Text = udtClient.FirstName
            txtLastName.Text = udtClient.LastName
            txtCompany.Text = udtClient.CompanyName
            txtTitle.Text = udtClient.Title
            txtAddress1.Text = udtClient.Address1
            txtAddress2.Text = udtClient.Address2
            txtCity.Text = udtClient.City
            txtZip.Text = udtClient.Zip
            txtState.Text = udtClient.State
            txtCountry.Text = udtClient.Country
            txtTelephone.Text = udtClient.Telephone
            txtFax.Text = udtClient.Fax
            txtEmail.Text = udtClient.Email
            txtURL.Text = udtClient.URL
            txtNotes.Text = udtClient.Notes
            ' bIsLoading is raised around this assignment so chkChartActive_CheckedChanged does
            ' not write the value back and reload the list.
            bIsLoading = True
            chkChartActive.Checked = udtClient.ChartActive
            bIsLoading = False

            ' Photo holds only a file name; the folder is Charts\Photos under gsSystemPath. If the
            ' file is missing the picture stays empty, since the callers clear it first.
            If udtClient.Photo <> "" Then
                If File.Exists(sPath & udtClient.Photo) Then
                    picPhoto.Load(System.IO.Path.GetFullPath(sPath & udtClient.Photo))
                End If
                picPhoto.SizeMode = PictureBoxSizeMode.Zoom
            End If
            ' An empty DateEntered keeps today's date, which ClearClientInfo put in the field.
            If udtClient.DateEntered <> "" Then
                txtDateCreated.Text = udtClient.DateEntered
            End If
            bSaveClient = True

        Catch ex As Exception
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resets both the controls and udtClient, so a following save or name lookup starts from blank
    ''' values; ChartActive goes back to its default of True and the preview document is emptied.
    ''' </summary>
    Private Sub ClearClientInfo()
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtCompany.Text = ""
        txtTitle.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtZip.Text = ""
        txtState.Text = ""
        txtCountry.Text = ""
        txtTelephone.Text = ""
        txtFax.Text = ""
        txtEmail.Text = ""
        txtURL.Text = ""
        txtNotes.Text = ""
        picPhoto.Image = Nothing
        txtDateCreated.Text = GetDate(Today.Date.ToString) 'convert date to MM-dd-yyyy format

        udtClient.DateEntered = ""
        udtClient.CompanyName = ""
        udtClient.FirstName = ""
        udtClient.LastName = ""
        udtClient.Title = ""
        udtClient.Address1 = ""
        udtClient.Address2 = ""
        udtClient.City = ""
        udtClient.Zip = ""
        udtClient.State = ""
        udtClient.Country = ""
        udtClient.Telephone = ""
        udtClient.Fax = ""
        udtClient.Email = ""
        udtClient.URL = ""
        udtClient.Notes = ""
        udtClient.Photo = ""
        udtClient.ChartActive = True
        bIsLoading = True
        chkChartActive.Checked = True
        bIsLoading = False
        bSaveClient = False
        rtfEdit.Document.Delete(rtfEdit.Document.Range)
    End Sub
    ''' <summary>
    ''' Both names are required because the stored photo name is built from them: last name Lee and
    ''' first name Kim give "Lee_Kim_Photo" plus the extension GetFileExtension returns for the
    ''' chosen file.
    ''' </summary>
    Private Sub btnOpenPic_Click(sender As Object, e As EventArgs) Handles btnOpenPic.Click
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"

        Dim sPhotoPath As String
        Dim sPhotoExtension As String
        Dim sPhotoFilename As String
        ' Picture type 1 is passed through to OpenPhoto.
        Dim iPicType As Integer = 1
        If txtLastName.Text = String.Empty Then
            sMsg = "Please enter the client last name or load an existing client record."
            CustomBox(sMsg, vbOK)
            Exit Sub
        End If
        If txtFirstName.Text = String.Empty Then
            sMsg = "Please enter the client first name or load an existing record."
            CustomBox(sMsg, vbOK)
            Exit Sub
        End If
        ' Copied into udtClient here because the photo file name below is built from the
        ' structure, not from the textboxes.
        udtClient.FirstName = txtFirstName.Text
        udtClient.LastName = txtLastName.Text
        Try
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            If (CD1.ShowDialog = DialogResult.OK) Then
                sPhotoPath = CD1.FileName
                Dim dFileSize As Double = GetSizeKB(sPhotoPath)
                ' The limit is compared against the KB value from GetSizeKB: a 1200 KB file is
                ' rejected and nothing changes, while a 1050 KB file is accepted.
                If dFileSize > 1100 Then                    'bigger than 1MB file
                    sMsg = "The file size for this image is " & CInt(dFileSize) & " KB.  This image file is too large." & vbCrLf & vbCrLf
                    sMsg &= "File sizes for images should be no larger than 1000 KB (10 MB) for best performance." & vbCrLf & vbCrLf
                    sMsg &= "Please see the article Editing Digital Photographs on the Home screen Article tab for how to resize (scale) images."
                    CustomBox(sMsg, vbOK)
                    Exit Sub
                Else
                    If sPhotoPath <> String.Empty Then

                        sPhotoExtension = GetFileExtension(sPhotoPath)
                        sPhotoFilename = udtClient.LastName & "_" & udtClient.FirstName & "_Photo" & sPhotoExtension
                        ' The record's photo name is set before OpenPhoto receives the folder, the
                        ' new name and the source path.
                        udtClient.Photo = sPhotoFilename
                        OpenPhoto(iPicType, sPath, sPhotoFilename, sPhotoPath)
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Needs confirmation, since CustomBox returns 2 for it. The file is deleted only if it exists
    ''' and FileInUse reports False, but the record's photo name is emptied either way.
    ''' </summary>
    Private Sub btnClearPic_Click(sender As Object, e As EventArgs) Handles btnClearPic.Click
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"

        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                picPhoto.Image = Nothing
                ' When Photo is empty the path names the folder itself, and File.Exists returns
                ' False for a directory, so nothing is deleted.
                If File.Exists(sPath & udtClient.Photo) And Not FileInUse(sPath & udtClient.Photo) Then
                    File.Delete((sPath & udtClient.Photo))
                End If
                udtClient.Photo = String.Empty
            End If

        Catch ex As Exception
            Dim sProc As String = "Clear Photo"
            GeneralError(sProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only an exact TextBox matches, because the test compares types for equality; a control of a
    ''' derived type does not.
    ''' </summary>
    Private Sub frmClientInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'This procedure allows the return key to act as the tab key and a shift+return to act as a shift+tab
        If e.KeyCode = Keys.Enter Then
            If ActiveControl.GetType = GetType(TextBox) Then
                ' Suppressing the key keeps Enter from reaching the textbox, so it only moves
                ' focus.
                e.SuppressKeyPress = True
                If e.Shift = True Then
                    Me.ProcessTabKey(False)
                Else
                    Me.ProcessTabKey(True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the active flag to the stored record at once and refills the list so it shows the
    ''' change; skipped while bIsLoading is True.
    ''' </summary>
    Private Sub chkChartActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkChartActive.CheckedChanged
        'the code checks the value of the Active field
        If bIsLoading = False Then
            udtClient.ChartActive = chkChartActive.Checked
            UpdateClientRecord()                    'update only the active field
            LoadClientsListBox()                    'update the listbox with current values
        End If

    End Sub
    ''' <summary>
    ''' Despite its name, this handles DoubleClick. The record is fetched only when GetFirstLastName
    ''' returns True. The worksheet is regenerated in either case and loaded only if the file
    ''' exists.
    ''' </summary>
    Private Sub lstClients_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstClients.DoubleClick
        If bIsLoading = False Then
            ClearClientInfo()
            sCustomerName = lstClients.Text
            If GetFirstLastName(sCustomerName, udtClient.FirstName, udtClient.LastName) = True Then
                GetClientRecord()                    'update txtFirstName.Text based on the selected value in the listbox
            End If
            PrintClientRTF(sFileName)
            If File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtClient.FirstName & " " & udtClient.LastName, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles whether the list shows all clients and refills it; ignored during loading.
    ''' </summary>
    Private Sub chkShowAllClients_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        If bIsLoading = False Then
            udtShow.ShowAllClients = chkActive.Checked
            LoadClientsListBox()
        End If

    End Sub
    ''' <summary>
    ''' Clears the form only after confirmation, because unsaved edits are lost.
    ''' </summary>
    Private Sub tsNew_ItemClick(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        sMsg = "This command cannot be undone. Clear client information?"
        iResponse = CustomBox(sMsg, 2)
        If iResponse = 2 Then
            ClearClientInfo()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as double-clicking a name, using the current list text, but without the
    ''' bIsLoading guard.
    ''' </summary>
    Private Sub tsOpen_ItemClick(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        ClearClientInfo()
        sCustomerName = lstClients.Text
        If GetFirstLastName(sCustomerName, udtClient.FirstName, udtClient.LastName) = True Then
            GetClientRecord()                    'update txtFirstName.Text based on the selected value in the listbox
        End If
        PrintClientRTF(sFileName)
        If File.Exists(sFileName) Then
            RTFLoadDocument(rtfEdit, sFileName)
            SetRTFPageStyle(rtfEdit)
            RTFAddPaginationFooter(rtfEdit, udtClient.FirstName & " " & udtClient.LastName, True)
        End If
    End Sub
    ''' <summary>
    ''' CheckForClientRecord decides between updating the existing record and inserting a new one;
    ''' both names must be present first.
    ''' </summary>
    Private Sub tsSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        Try
            If txtLastName.Text = "" Then
                sMsg = "Please enter the last name."
                CustomBox(sMsg, vbOK)                             'display the custom message box to the screen
                Exit Sub
            End If
            If txtFirstName.Text = "" Then
                sMsg = "Please enter the first name."
                CustomBox(sMsg, vbOK)                             'display the custom message box to the screen
                Exit Sub
            End If

            udtClient.DateEntered = txtDateCreated.Text
            udtClient.CompanyName = txtCompany.Text
            udtClient.FirstName = txtFirstName.Text
            udtClient.LastName = txtLastName.Text
            udtClient.Title = txtTitle.Text
            udtClient.Address1 = txtAddress1.Text
            udtClient.Address2 = txtAddress2.Text
            udtClient.City = txtCity.Text
            udtClient.Zip = txtZip.Text
            udtClient.State = txtState.Text
            udtClient.Country = txtCountry.Text
            udtClient.Telephone = txtTelephone.Text
            udtClient.Fax = txtFax.Text
            udtClient.Email = txtEmail.Text
            udtClient.URL = txtURL.Text
            udtClient.Notes = txtNotes.Text
            udtClient.ChartActive = chkChartActive.Checked

            If CheckForClientRecord() = True Then        'checks for existing record
                UpdateClientRecord()                     'doesn't update ClientName
            Else
                SaveClientRecord()
            End If
            'Create a PDF of the Clients worksheet and save to /Charts 
            GetReportsFilePath("Client", udtFilePaths.ReportCurrPath, sImagePath)
            ' GetDOCXPath sets sFileName. Any old file is removed first so the File.Exists test
            ' below succeeds only if PrintClientRTF wrote a new worksheet.
            GetDOCXPath("Client", sFileName)
            If File.Exists(sFileName) Then
                Kill(sFileName)
            End If

            PrintClientRTF(sFileName)                           'print the current worksheet
            If File.Exists(sFileName) Then
                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)

                'Using RTF formatted for screen, not for pdf, so that images are NOT scaled
                RTFAddPaginationFooter(rtfEdit, udtClient.FirstName & " " & udtClient.LastName, True)

                'Export the worksheet to a .pdf file for preview before printing.
                Dim sPdfFileName As String = gsSystemPath & "\Charts\" & udtClient.FirstName & "_" & udtClient.LastName & "_Client.pdf"
                ' The PDF name puts the first name first, so Kim Lee gives
                ' Charts\Kim_Lee_Client.pdf; the photo name puts the last name first.
                rtfEdit.ExportToPdf(sPdfFileName)
            End If

            sMsg = "Client record has been saved."
            ' The confirmation is shown even when no worksheet file was produced.
            TimedDialog(sMsg, 2000)

        Catch ex As Exception
            Dim sProc As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Regenerates the worksheet, loads it into the preview with its footer and hands it to
    ''' PrintRTFDocument with ctrlPrintLink; nothing is printed if the file was not written.
    ''' </summary>
    Private Sub tsPrint_ItemClick(sender As Object, e As EventArgs) Handles btnPrint.ItemClick

        'Windows RichEdit must have a one to one correspondence with the actual printed page to have correct fields location for the right and left margins
        'For the display control to fit to Windows margins, the document must use Windows defaults set in RichTextBoxDocument.vb module constants section
        PrintClientRTF(sFileName)                           'print the current worksheet

        If File.Exists(sFileName) Then
            'Load the worksheet that was just written
            RTFLoadDocument(rtfEdit, sFileName)
            SetRTFPageStyle(rtfEdit)            'set the page background color
            RTFAddPaginationFooter(rtfEdit, udtClient.FirstName & " " & udtClient.LastName, True)     'Client Name in footer
            PrintRTFDocument(True, ctrlPrintLink)
        End If

    End Sub
    ''' <summary>
    ''' The prompt uses the names held in udtClient, which are blank when no record is loaded; after
    ''' deletion the form is cleared.
    ''' </summary>
    Private Sub tsDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        sMsg = "Delete client record " & udtClient.FirstName & "_" & udtClient.LastName
        iResponse = CustomBox(sMsg, 2)
        If iResponse = 2 Then
            DeleteClientRecord()
            ClearClientInfo()
        End If
    End Sub
    Private Sub tsHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    ''' <summary>
    ''' gsFormFlag is set to the welcome form before ShowForm is called.
    ''' </summary>
    Private Sub tsDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub
    ''' <summary>
    ''' Only txtNotes is wired here; its Tag is the index into ClickedTextBox that the menu handler
    ''' uses.
    ''' </summary>
    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter
        'getindex of textbox to access cut, copy, past procs.
        senderTag = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)

    End Sub
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click, CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click
        menuTag = CInt(CType(sender, ToolStripMenuItem).Tag)

        Try
            ' Tags outside 0 to 3 fall through and do nothing.
            Select Case menuTag
                Case 0
                    ClickedTextBox(senderTag).Cut()
                Case 1
                    ClickedTextBox(senderTag).Copy()
                Case 2
                    ClickedTextBox(senderTag).Paste()
                Case 3
                    ClickedTextBox(senderTag).SelectAll()
            End Select

        Catch ex As Exception

            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error label is prefixed with the form name.
            GeneralError(MyBase.Name & " " & sProc, ex)

        End Try

    End Sub
#End Region
End Class
