' Runs the vendor maintenance window. A vendor is chosen by name from the list box,
' GetVendorRecord loads it into udtVendor and copies its fields into the text boxes, and
' SaveVendor copies the text boxes back before updating or adding the record. After a load or
' save, a vendor document is generated at the path in sFileName and shown in rtfEdit with a
' footer. Saving also writes a .docx copy to the reports folder, and Delete removes that copy
' along with a .pdf of the same name. bVendorSaved gates Print and Report, and bIsLoading mutes
' the change handlers until Form Load ends.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Windows.Forms.Application
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports Cameo8.modFilePaths
Imports Cameo8.modErrorCodes
Imports Cameo8.modSMReports
Imports Cameo8.modGlobals
Imports Cameo8.modControlArrays
Imports Cameo8.modPrintDocs
Imports Cameo8.modStructures
Imports Cameo8.modRTFUtilities
Imports Cameo8.modUtilities
Imports Cameo8.modVendorsDB

Public Class frmVendors

    ''' <summary>
    ''' sMsg and iResponse hold the text and result of the latest CustomBox prompt, and every
    ''' handler reuses them instead of keeping its own.
    ''' </summary>
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Stays True until the Finally block of frmVendors_Load runs, so list and check box events
    ''' raised while controls are filled do not write into udtVendor or reload the list.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    ' Vendors form variables
    Dim sFileName As String
    ''' <summary>
    ''' Set True after a vendor is opened or saved and False after a delete; in retail mode btnPrint
    ''' and btnReport stop with a message while it is False.
    ''' </summary>
    Dim bVendorSaved As Boolean
    ' Notes cut, copy, and paste 
    Dim sImagePath As String
    ''' <summary>
    ''' Tag of the notes box that last gained focus, used to index ClickedTextBox from the context
    ''' menu; it stays -1 until txtNotes has been entered.
    ''' </summary>
    Dim senderTag As Integer = -1
    ''' <summary>
    ''' Tag of the last clicked context menu item: 0 cut, 1 copy, 2 paste, 3 select all, as
    ''' dispatched in ToolStripMenuItem_Click.
    ''' </summary>
    Dim menuTag As Integer = -1

    ''' <summary>
    ''' Sets the defaults for a new vendor (today's date, active) and turns on ShowAllVendors before
    ''' the list is filled, so LoadVendorsListBox sees it set and chkActive is then synced to the
    ''' same value.
    ''' </summary>
    Private Sub frmVendors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtDateCreated.Text = GetDate(Today.Date.ToString)
            udtVendor.VendorActive = True
            udtShow.ShowAllVendors = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsFormFlag = Me.Name
            LoadVendorControlArrays()
            LoadVendorsListBox()
            ' Clears the selection so no vendor counts as chosen until the user picks one.
            lstVendors.SelectedIndex = -1
            chkActive.Checked = udtShow.ShowAllVendors
            ' The document view can be edited only when gbReleaseMode is False.
            rtfEdit.ReadOnly = gbReleaseMode
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        Finally
            ' Cleared in Finally so the handlers start working even if loading threw and the error
            ' was reported.
            bIsLoading = False
            frmMain.Cursor = System.Windows.Forms.Cursors.Default ' Turn off the hourglass.
        End Try
    End Sub

    ''' <summary>
    ''' Loads the vendor whose name is already in udtVendor.VendorName, fills the form from
    ''' udtVendor, then rebuilds and shows the vendor document. Callers set VendorName first, as
    ''' lstVendors_DoubleClick and tsOpen_ItemClick do after ClearVendorInfo.
    ''' </summary>
    Private Sub GetVendorRecord()
        Try
            Call LoadVendorRecord()
            txtAccountNum.Text = udtVendor.AccountNum
            txtVendorName.Text = udtVendor.VendorName
            txtContactName.Text = udtVendor.ContactName
            txtAddress1.Text = udtVendor.Address1
            txtAddress2.Text = udtVendor.Address2
            txtCity.Text = udtVendor.City
            txtZip.Text = udtVendor.Zip
            txtState.Text = udtVendor.State
            txtCountry.Text = udtVendor.Country
            txtTelephone.Text = udtVendor.Telephone
            txtFax.Text = udtVendor.Fax
            txtEmail.Text = udtVendor.Email
            txtURL.Text = udtVendor.URL
            txtNotes.Text = udtVendor.Notes
            txtTaxID.Text = udtVendor.TaxID
            txtTerms.Text = udtVendor.Terms
            txtDateCreated.Text = udtVendor.DateEntered
            chkVendorActive.Checked = udtVendor.VendorActive
            ' Display vendor information
            Call GetDOCXPath("Vendor", sFileName)
            Call PrintVendorRTF(sFileName)
            Call RTFLoadDocument(rtfEdit, sFileName)
            Call SetRTFPageStyle(rtfEdit)
            Call RTFAddPaginationFooter(rtfEdit, udtVendor.VendorName, True)
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every text box and every string field of udtVendor and marks the vendor active.
    ''' DateEntered is blank while the date box shows today, and SaveVendor copies the box back, so
    ''' a record saved after this gets today's date.
    ''' </summary>
    Private Sub ClearVendorInfo()
        Try
            txtAccountNum.Text = ""
            txtContactName.Text = ""
            txtVendorName.Text = ""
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
            txtTaxID.Text = ""
            txtTerms.Text = ""
            txtDateCreated.Text = GetDate(Today.Date.ToString)
            udtVendor.DateEntered = ""
            udtVendor.VendorName = ""
            udtVendor.AccountNum = ""
            udtVendor.ContactName = ""
            udtVendor.Address1 = ""
            udtVendor.Address2 = ""
            udtVendor.City = ""
            udtVendor.Zip = ""
            udtVendor.State = ""
            udtVendor.Country = ""
            udtVendor.Telephone = ""
            udtVendor.Fax = ""
            udtVendor.Email = ""
            udtVendor.URL = ""
            udtVendor.Notes = ""
            udtVendor.TaxID = ""
            udtVendor.Terms = ""
            udtVendor.VendorActive = True
            chkVendorActive.Checked = True
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    '******************************************************************************************************************************
    ' ControlBox
    '******************************************************************************************************************************

    Private Sub frmVendors_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus like Tab, and Shift+Enter moves it backward. The test compares exact
        ' types, so controls of any other type, including ones derived from TextBox, keep their
        ' normal Enter handling.
        Select Case e.KeyCode
            Case Keys.Enter
                If ActiveControl.GetType Is GetType(System.Windows.Forms.TextBox) Then
                    ' Disable the beep sound after Enter key is pressed
                    e.SuppressKeyPress = True
                    If e.Shift Then
                        Call Me.ProcessTabKey(False)
                    Else
                        Call Me.ProcessTabKey(True)
                    End If
                End If
        End Select
    End Sub

    '******************************************************************************************************************************
    ' Vendor Active CheckBox
    '******************************************************************************************************************************

    Private Sub chkVendorActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkVendorActive.CheckedChanged
        ' Skipped during load so the check box set from code there does not write into udtVendor.
        If Not bIsLoading Then
            udtVendor.VendorActive = chkVendorActive.Checked
        End If
    End Sub

    '******************************************************************************************************************************
    ' Vendors ListBox
    '******************************************************************************************************************************

    Private Sub lstVendors_DoubleClick(sender As Object, e As EventArgs) Handles lstVendors.DoubleClick
        ' A double-click opens the chosen vendor: clear, take the name from the list, load, and
        ' mark it saved so Print and Report are allowed.
        If Not bIsLoading Then
            Call ClearVendorInfo()
            udtVendor.VendorName = lstVendors.Text
            Call GetVendorRecord()
            bVendorSaved = True
        End If
    End Sub

    Private Sub lstVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVendors.SelectedIndexChanged
        ' A single selection only records the name, and the fields keep showing the previous
        ' vendor until a double-click or Open. Delete reads udtVendor.VendorName, so it acts on
        ' this selected name.
        If Not bIsLoading Then udtVendor.VendorName = lstVendors.Text
    End Sub

    Private Sub chkShowAllVendors_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkActive.ItemClick
        If Not bIsLoading Then
            ' Store the filter first so that refilling the list uses the new setting.
            udtShow.ShowAllVendors = chkActive.Checked
            Call LoadVendorsListBox()
        End If
    End Sub

    '******************************************************************************************************************************
    ' Toolbar
    '******************************************************************************************************************************

    Private Sub tsNew_ItemClick(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        ' Clear all the textboxes on the form
        sMsg = "This command cannot be undone. Clear Vendor information?"
        ' Clears only on a response of 2. Stored records are untouched; only the form and
        ' udtVendor are reset, and bVendorSaved keeps its value.
        iResponse = CustomBox(sMsg, 2)
        If iResponse = 2 Then
            Call ClearVendorInfo()
        End If
    End Sub

    Private Sub tsOpen_ItemClick(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        ' Get a vendor from the data file
        Try
            ' GetVendorRecord already generates and loads the document; here it is generated again
            ' and loaded only if the file exists.
            Call GetDOCXPath("Vendor", sFileName)
            Call ClearVendorInfo()
            udtVendor.VendorName = lstVendors.Text
            Call GetVendorRecord()
            Call PrintVendorRTF(sFileName)
            ' Display vendor information
            If File.Exists(sFileName) Then
                Call RTFLoadDocument(rtfEdit, sFileName)
                Call SetRTFPageStyle(rtfEdit)
                Call RTFAddPaginationFooter(rtfEdit, udtVendor.VendorName, True)
            End If
            bVendorSaved = True
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    Private Sub tsSave_ItemClick(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        Call SaveVendor()
    End Sub

    Private Sub SaveVendor()
        Try
            ' Vendor name and account number are required, and an empty one stops the save before
            ' udtVendor is changed.
            If txtVendorName.Text = "" Then
                sMsg = "Please enter the vendor name."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            If txtAccountNum.Text = "" Then
                sMsg = "Please enter the account number."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' Store vendor information in a UDT
            udtVendor.DateEntered = txtDateCreated.Text
            udtVendor.VendorName = txtVendorName.Text
            udtVendor.AccountNum = txtAccountNum.Text
            udtVendor.ContactName = txtContactName.Text
            udtVendor.Address1 = txtAddress1.Text
            udtVendor.Address2 = txtAddress2.Text
            udtVendor.City = txtCity.Text
            udtVendor.Zip = txtZip.Text
            udtVendor.State = txtState.Text
            udtVendor.Country = txtCountry.Text
            udtVendor.Telephone = txtTelephone.Text
            udtVendor.Fax = txtFax.Text
            udtVendor.Email = txtEmail.Text
            udtVendor.URL = txtURL.Text
            udtVendor.Notes = txtNotes.Text
            udtVendor.TaxID = txtTaxID.Text
            udtVendor.Terms = txtTerms.Text
            udtVendor.VendorActive = chkVendorActive.Checked
            ' Save vendor info to file and display vendor information
            If CheckForVendorRecord() Then
                Call UpdateVendorRecord
            Else
                Call SaveVendorRecord()
            End If
            ' Save file in folder
            Call GetReportsFilePath("Vendor", udtFilePaths.ReportCurrPath, sImagePath)
            Call GetDOCXPath("Vendor", sFileName)
            Call PrintVendorRTF(sFileName)
            If File.Exists(sFileName) Then
                Call RTFLoadDocument(rtfEdit, sFileName)
                Call SetRTFPageStyle(rtfEdit)
                Call RTFAddPaginationFooter(rtfEdit, udtVendor.VendorName, True)
                rtfEdit.SaveDocument(udtFilePaths.ReportCurrPath _
                                            + udtVendor.VendorName + ".docx", DocumentFormat.OpenXml)
            End If
            sMsg = "Vendor record has been saved."
            ' The confirmation closes itself after 2000 ms.
            Call TimedDialog(sMsg, 2000)
            bVendorSaved = True
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    Private Sub tsDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        Try
            ' Delete the vendor
            sMsg = "This command CANNOT be undone.  Delete vendor record " & udtVendor.VendorName & "?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                ' The name is copied before ClearVendorInfo blanks udtVendor.VendorName, because
                ' the report files below are found by that name.
                Dim sVendorName As String = udtVendor.VendorName
                Call DeleteVendorRecord()
                ClearVendorInfo()
                ' Delete vendor file in folder
                Call GetReportsFilePath("Vendor", udtFilePaths.ReportCurrPath, sImagePath)
                ' Both the .pdf and the .docx named after the vendor are removed, each only if it
                ' exists.
                If File.Exists(udtFilePaths.ReportCurrPath + sVendorName + ".pdf") Then
                    Kill(udtFilePaths.ReportCurrPath + sVendorName + ".pdf")
                End If
                If File.Exists(udtFilePaths.ReportCurrPath + sVendorName + ".docx") Then
                    Kill(udtFilePaths.ReportCurrPath + sVendorName + ".docx")
                End If
                ' Marks no vendor as loaded, so Print and Report refuse until another is opened or
                ' saved.
                bVendorSaved = False
            End If
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    Private Sub tsHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        ' Show the Help form
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Dispose closes this form before the Materials form is shown as an MDI child of frmMain.
    ''' </summary>
    Private Sub tsDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' Close this form
        Dispose()
        ' Open the Materials form
        frmMaterials.MdiParent = frmMain
        frmMaterials.Show()
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Try
            ' Print the vendors file
            If gbRetailMode Then
                If Not bVendorSaved Then
                    sMsg = "Please load or save vendor record and then choose Print."
                    Call CustomBox(sMsg, 1)
                    Exit Sub
                End If
                Call GetDOCXPath("Vendor", sFileName)
                Call PrintVendorRTF(sFileName)
                ' Display vendor information
                If File.Exists(sFileName) Then
                    Call RTFLoadDocument(rtfEdit, sFileName)
                    Call SetRTFPageStyle(rtfEdit)
                    Call RTFAddPaginationFooter(rtfEdit, udtVendor.VendorName, True)
                    Call PrintRTFDocument(True, ctrlPrintLink)
                End If
            Else
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                Call CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sRoutine, ex)
        End Try
    End Sub

    Private Sub btnReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReport.ItemClick
        ' Produce a vendor report
        If gbRetailMode Then
            If Not bVendorSaved Then
                sMsg = "Please load or save the vendor record and then choose Report."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            Call GetReportsFilePath("Vendor", udtFilePaths.ReportCurrPath, sImagePath)
            ' The report path is built directly rather than through GetDOCXPath, for example
            ' "Acme" gives ReportCurrPath & "Acme.DOCX". The globals pass the load path, the save
            ' path without extension, the report name and the footer text to the report screen.
            sFileName = udtFilePaths.ReportCurrPath & udtVendor.VendorName & ".DOCX"
            ' Send the report to the screen 
            Call PrintVendorRTF(sFileName)
            gsReportName = udtVendor.VendorName
            gsReportDocLoad = sFileName
            gsReportDocSave = udtFilePaths.ReportCurrPath & udtVendor.VendorName
            gsFooter = udtVendor.VendorName
        End If
        ' Preview the Report screen
        gsPrevFormLoadedFlag = Me.Name
        Dispose()
        gsFormFlag = "frmReport"
        Call ShowForm()
    End Sub

    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtNotes.Enter

        ' Records which notes box got focus by its Tag, so the context menu knows which
        ' ClickedTextBox entry to act on; only txtNotes is wired here.
        senderTag = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)

    End Sub

    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, _
        SelectAllToolStripMenuItem.Click
        ' The menu item's Tag picks the action, and any other value does nothing. Errors from the
        ' lookup or the clipboard call are reported with the form name in front of the routine
        ' name.
        menuTag = CInt(CType(sender, Windows.Forms.ToolStripMenuItem).Tag)

        Try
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
            Dim sRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(Name & " " & sRoutine, ex)
        End Try

    End Sub

End Class
