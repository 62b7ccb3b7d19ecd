' Loads the global settings structures (udtGlobal, udtPrint, udtGuideText, udtReminders,
' udtCompany) into a tabbed settings form and writes user changes back to them. Load sets
' bIsLoading so the many change handlers do not write values back while controls are being filled.
' Simple checkboxes and options write straight into the structures as they change. Save acts only
' on the active tab: it copies the guide-text controls and unit-dependent margins, or company
' fields, into the structures, or adds a garment type or season. Changing tabs decides which
' toolbar buttons are enabled and refreshes the update status and season list.
Option Infer Off

Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Stays True for the whole load so that setting Checked, Text or SelectedIndex below
            ' does not make the change handlers write the same values back into the settings
            ' structures.
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsHelpFlag = Name

            LoadSettingsControlArrays()
            LoadSkins()
            LoadCompanyInfo()
            LoadLanguageCombo()
            LoadGarmentTypeListBox()
            FillFontCombo()
            FillSectionDividerStyleCombo()
            FillFontSizeCombos()

            ' The upgrade tab exists only in retail mode; in other modes it stays hidden.
            tabUpgrade.PageVisible = gbRetailMode ' Licensing System

            If udtGlobal.iUnits = 0 Then
                optUnits0.Checked = True
            Else
                optUnits1.Checked = True
            End If

            Select Case udtPrint.LineWidth
                Case 0
                    optLineWidth1.Checked = True
                Case 1
                    optLineWidth2.Checked = True
                Case 2
                    optLineWidth3.Checked = True
            End Select

            ' One BodyType value checks one option in each of two sets, so BodyType 1 checks both
            ' optBodyType1 and optBodyType4; a value outside 0–2 leaves both sets unchanged.
            Select Case udtGlobal.BodyType
                Case 0
                    optBodyType0.Checked = True
                    optBodyType3.Checked = True
                Case 1
                    optBodyType1.Checked = True
                    optBodyType4.Checked = True
                Case 2
                    optBodyType2.Checked = True
                    optBodyType5.Checked = True
            End Select
            ' This is forced to True on every load, whatever value it had before.
            udtText.PrintText = True

            chkAllToBlack.Checked = udtPrint.AllToBlack
            chkSuppressPrint.Checked = udtPrint.PrintMarks
            chkOptionalData.Checked = udtGlobal.OptionalDataFlag
            chkTouchMode.Checked = udtGlobal.TouchMode
            chkUpdate.Checked = udtReminders.CheckUpdate
            chkMeasurements.Checked = udtReminders.TakeMeas
            chkSeams.Checked = udtReminders.PrintNoSeams
            chkPrintMarks.Checked = udtReminders.PrintMarks
            chkPrintPDF.Checked = udtReminders.PrintPDF

            ' Guide Text style information starts here
            cboSectionTitleFont.Text = udtGuideText.sSectionTitleFont
            cboStepLabelFont.Text = udtGuideText.sStepLabelFont
            cboBodyFont.Text = udtGuideText.sBodyFont
            cboTableBodyFont.Text = udtGuideText.sTableBodyFont

            ' Font sizes are shown as text so they can be parsed back with CSng on save.
            cboSectionTitleFontSize.Text = udtGuideText.SectionTitleFontSize.ToString
            cboStepLabelFontSize.Text = udtGuideText.StepLabelFontSize.ToString
            cboBodyFontSize.Text = udtGuideText.BodyFontSize.ToString
            cboTableBodyFontSize.Text = udtGuideText.TableBodyFontSize.ToString

            cboSectionTitleColor.Color = udtGuideText.cSectionTitleColor
            cboStepLabelColor.Color = udtGuideText.cStepLabelColor
            cboBodyColor.Color = udtGuideText.cBodyColor
            cboTableBodyColor.Color = udtGuideText.cTableBodyColor

            cboSectionDivider.SelectedIndex = udtGuideText.iSectionDividerStyle
            chkSectionDividers.Checked = udtGuideText.IncludeSectionDividers
            cboSectionDividerColor.Color = udtGuideText.cSectionDividerColor
            cboSectionDividerFontSize.Text = udtGuideText.SectionDividerFontSize.ToString

            txtCompany.Text = udtCompany.Name
            txtContact.Text = udtCompany.Contact
            txtAddress1.Text = udtCompany.Address1
            txtAddress2.Text = udtCompany.Address2
            txtCity.Text = udtCompany.City
            txtState.Text = udtCompany.State
            txtZip.Text = udtCompany.ZipCode
            txtCountry.Text = udtCompany.Country
            txtURL.Text = udtCompany.Website
            txtTelephone.Text = udtCompany.Phone
            txtFax.Text = udtCompany.Fax
            txtCoEmail.Text = udtCompany.Email

            ' When Logo is empty, sLogoFile keeps whatever value it already held, and only the
            ' File.Exists check decides whether a picture is loaded. The path is gsSystemPath plus
            ' \Styles\Reports\ plus the stored file name.
            If udtCompany.Logo <> "" Then
                sLogoFile = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
            End If
            If System.IO.File.Exists(sLogoFile) Then
                picLogo.Load(System.IO.Path.GetFullPath(sLogoFile))
            End If
            picLogo.SizeMode = PictureBoxSizeMode.Zoom

            If udtCompany.Watermark <> "" Then
                sWatermarkFile = gsSystemPath & "\Styles\Reports\" & udtCompany.Watermark
            End If
            If System.IO.File.Exists(sWatermarkFile) Then
                picWatermark.Load(System.IO.Path.GetFullPath(sWatermarkFile))
            End If
            picWatermark.SizeMode = PictureBoxSizeMode.Zoom

            ' Download and Delete stay off until a tab that needs them is selected in
            ' tabAll_SelectedPageChanged.
            btnDownload.Enabled = False
            btnDelete.Enabled = False

            sProductReturn = "N" ' Licensing System

        Catch ex As Exception
            ' Any failure during load is reported under this method's name, and the Finally block
            ' still clears bIsLoading so later user edits are saved.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub
#End Region

#Region "Toolbar"
    ''' <summary>
    ''' Save acts only on the tab that is currently selected: settings (0), alerts (1), company (3),
    ''' garment types (4) or seasons (5). For the updates (2) and license (6) tabs it does nothing.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        If tabAll.SelectedTabPage Is tabAll.TabPages.Item(0) Then
            ' iUnits 1 is the centimetre mode, so dUnits becomes 2.54 and the margins are reset to
            ' 13/13/13/19. Otherwise dUnits is 1 and every margin is 0.75. Saving therefore
            ' overwrites any custom margins with these defaults.
            If udtGlobal.iUnits = 1 Then
                udtGlobal.dUnits = 2.54
                udtGuideText.marginLeft = 13
                udtGuideText.marginRight = 13
                udtGuideText.marginTop = 13
                udtGuideText.marginBottom = 19
            Else
                udtGlobal.dUnits = 1.0#
                udtGuideText.marginLeft = 0.75
                udtGuideText.marginRight = 0.75
                udtGuideText.marginTop = 0.75
                udtGuideText.marginBottom = 0.75
            End If
            udtGlobal.LaunchInstance = True
            udtGuideText.sSectionTitleFont = cboSectionTitleFont.Text
            udtGuideText.sStepLabelFont = cboStepLabelFont.Text
            udtGuideText.sBodyFont = cboBodyFont.Text
            udtGuideText.sTableBodyFont = cboTableBodyFont.Text
            ' Bullets always use the body font; there is no separate control for them.
            udtGuideText.sBulletFont = cboBodyFont.Text

            ' CSng parses the combo text using the current culture. Text that is not numeric
            ' raises an exception, and this handler does not catch it.
            udtGuideText.SectionTitleFontSize = CSng(cboSectionTitleFontSize.Text)
            udtGuideText.StepLabelFontSize = CSng(cboStepLabelFontSize.Text)
            udtGuideText.BodyFontSize = CSng(cboBodyFontSize.Text)
            udtGuideText.TableBodyFontSize = CSng(cboTableBodyFontSize.Text)

            udtGuideText.cSectionTitleColor = cboSectionTitleColor.Color
            udtGuideText.cStepLabelColor = cboStepLabelColor.Color
            udtGuideText.cBodyColor = cboBodyColor.Color
            udtGuideText.cTableBodyColor = cboTableBodyColor.Color

            ' The stored style is the combo's index, which must match the order in which
            ' FillSectionDividerStyleCombo added the items.
            udtGuideText.iSectionDividerStyle = cboSectionDivider.SelectedIndex
            udtGuideText.IncludeSectionDividers = chkSectionDividers.Checked
            udtGuideText.cSectionDividerColor = cboSectionDividerColor.Color
            udtGuideText.SectionDividerFontSize = CSng(cboSectionDividerFontSize.Text)

            UpdateSettings()
            UpdateSettings()
            sMsg = "Settings have been saved."
            TimedDialog(sMsg, 3000)

        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(1) Then
            ' Alert checkboxes already wrote into udtReminders as they changed, so only the
            ' persist call is needed here.
            UpdateSettings()
            sMsg = "Program alerts have been saved."
            TimedDialog(sMsg, 3000)

        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(3) Then
            ' Fields are trimmed before storing, so surrounding spaces never reach the company
            ' record.
            udtCompany.Name = txtCompany.Text.Trim
            udtCompany.Address1 = txtAddress1.Text.Trim
            udtCompany.Address2 = txtAddress2.Text.Trim
            udtCompany.City = txtCity.Text.Trim
            udtCompany.State = txtState.Text.Trim
            udtCompany.ZipCode = txtZip.Text.Trim
            udtCompany.Country = txtCountry.Text.Trim
            udtCompany.Website = txtURL.Text.Trim
            udtCompany.Phone = txtTelephone.Text.Trim
            udtCompany.Fax = txtFax.Text.Trim
            udtCompany.Contact = txtContact.Text.Trim
            udtCompany.Email = txtCoEmail.Text.Trim

            ' Check that a company record exists.
            If CheckForCompanyRecord() = True Then
                UpdateCompanyInfo()
            Else
                SaveCompanyInfo()
            End If

            sMsg = "Company information has been saved."
            TimedDialog(sMsg, 2000)

        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(4) Then
            ' Otherwise check if it's a custom garment type being entered.
            If txtGarmentType.Text <> "" Then
                ' gsSettingText is the only value set before the check and add calls. The box is
                ' cleared first, so a name that already exists is dropped with no message.
                gsSettingText = txtGarmentType.Text.Trim
                txtGarmentType.Text = ""
                If CheckForGarmentTypeRecord() = False Then
                    AddGarmentTypeRecord()
                    Dim sText As String = "A custom garment type has been saved.  Please note that custom garment types cannot be used for styles to be altered in Made to Fit or graded with the measurement grading method." & vbCrLf & vbCrLf
                    sText &= "Custom garment types can only be used for garments to be graded by the coordinate grading or point grading methods.  Custom garment types can be used for styles that will be laid in Marker Layout."
                    CustomBox(sText, 1)
                End If
            End If
        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(5) Then
            If txtSeason.Text <> "" Then
                gsSettingText = txtSeason.Text.Trim
                txtSeason.Text = ""
                ' A season that already exists is skipped silently, in the same way as garment
                ' types.
                If CheckForSeasonRecord() = False Then
                    AddSeasonRecord()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete uses gsSettingText, which was last set by the list selection handlers below. The
    ''' record is removed only when CustomBox returns 2.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        If tabAll.SelectedTabPage Is tabAll.TabPages.Item(4) Then ' Garment Types
            sMsg = "Deleting this entry will remove it from the drop down boxes.  Delete selected entry?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                DeleteGarmentTypeRecord()
            End If

        ElseIf tabAll.SelectedTabPage Is tabAll.TabPages.Item(5) Then ' Seasons
            sMsg = "Deleting this entry will remove it from the drop down boxes.  Delete selected entry?"
            iResponse = CustomBox(sMsg, 2)
            If iResponse = 2 Then
                DeleteSeasonRecord()
            End If
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' The form is disposed before navigating away. The previous-form flag falls back to
    ''' "frmWelcome" when empty, and it is copied into gsFormFlag before ShowForm is called.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Dispose()
        If gsPrevFormLoadedFlag = "" Then
            gsPrevFormLoadedFlag = "frmWelcome"
        End If
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()
    End Sub
#End Region

#Region "Controls"
    Private Sub chkAllToBlack_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllToBlack.CheckedChanged
        If bIsLoading = False Then
            udtPrint.AllToBlack = chkAllToBlack.Checked
        End If
    End Sub

    ''' <summary>
    ''' Checked stores PrintMarks as True with mark style 0. Unchecked stores False with mark style
    ''' -1.
    ''' </summary>
    Private Sub chkSuppressPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkSuppressPrint.CheckedChanged
        If bIsLoading = False Then
            udtPrint.PrintMarks = chkSuppressPrint.Checked
            Select Case chkSuppressPrint.Checked
                Case False
                    udtPrint.PrintMarkStyle = -1
                Case True
                    udtPrint.PrintMarkStyle = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The clicked option's Tag, converted to an integer, becomes the unit index. bUnitsChanged
    ''' records that the user switched units during this session.
    ''' </summary>
    Private Sub optUnits_Click(sender As Object, e As EventArgs) Handles optUnits0.Click, optUnits1.Click
        If bIsLoading = False Then
            udtGlobal.iUnits = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
            bUnitsChanged = True
            ' Round units
            If udtGlobal.iUnits = 0 Then
                udtGlobal.RoundUnits = 3
            ElseIf udtGlobal.iUnits = 1 Then
                sMsg = "This program uses inches to calculate and draft patterns.  " & vbCrLf & vbCrLf
                sMsg &= "Use of centimeters is for display purposes only." & vbCrLf & vbCrLf
                sMsg &= "There will be some rounding  and measuring differences when using centimeters."
                CustomBox(sMsg, 1)
                udtGlobal.RoundUnits = 1
                ' The option is checked again after the modal message box, so centimetres stays
                ' selected once the box closes.
                optUnits1.Checked = True
            End If
        End If
    End Sub

    Private Sub optLineWidth_Click(sender As Object, e As EventArgs) Handles optLineWidth1.Click, optLineWidth2.Click, optLineWidth3.Click
        ' The Tag is read before the loading check, so it must convert to an integer even during
        ' load. Load selects optLineWidth1–3 for LineWidth values 0–2.
        Dim iLineWidth As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        If bIsLoading Then Exit Sub
        udtPrint.LineWidth = iLineWidth
    End Sub

    ''' <summary>
    ''' The mark style is taken directly from the Tag of the option that raised the event.
    ''' </summary>
    Private Sub optMarks(sender As Object, e As EventArgs)
        Dim idx As Short = CShort(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtPrint.PrintMarkStyle = idx
    End Sub

    ''' <summary>
    ''' The display text is converted to a skin name and then applied to this form, to frmMain, and
    ''' to the DevExpress default look and feel. Forms that use the default pick the new skin up
    ''' without restarting.
    ''' </summary>
    Private Sub cmbSkin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSkin.SelectedIndexChanged
        If bIsLoading = False Then
            udtGlobal.SkinName = GetSkinNameFromDisplay(cmbSkin.Text.ToString)
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            frmMain.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(udtGlobal.SkinName)
            frmMain.Refresh()
        End If
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        If bIsLoading = False Then
            udtGlobal.Language = cmbLanguage.Text.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Items are added each time this runs, so it relies on being called once per form instance.
    ''' Setting Text selects the stored language. During load, bIsLoading stops the
    ''' selection-changed handler from writing it back.
    ''' </summary>
    Private Sub LoadLanguageCombo()
        cmbLanguage.Properties.Items.Add("English")
        cmbLanguage.Properties.Items.Add("Chinese")
        cmbLanguage.Properties.Items.Add("French")
        cmbLanguage.Properties.Items.Add("German")
        cmbLanguage.Properties.Items.Add("Spanish")
        cmbLanguage.Text = udtGlobal.Language
    End Sub

    Private Sub chkUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles chkUpdate.CheckedChanged
        If bIsLoading = False Then
            udtReminders.CheckUpdate = chkUpdate.Checked
        End If
    End Sub

    Private Sub chkMeasurements_CheckedChanged(sender As Object, e As EventArgs) Handles chkMeasurements.CheckedChanged
        If bIsLoading = False Then
            udtReminders.TakeMeas = chkMeasurements.Checked
        End If
    End Sub

    Private Sub chkSeams_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeams.CheckedChanged
        If bIsLoading = False Then
            udtReminders.PrintNoSeams = chkSeams.Checked
        End If
    End Sub

    Private Sub chkPrintMarks_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintMarks.CheckedChanged
        If bIsLoading = False Then
            udtReminders.PrintMarks = chkPrintMarks.Checked
        End If
    End Sub

    Private Sub chkPrintPDF_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintPDF.CheckedChanged
        If bIsLoading = False Then
            udtReminders.PrintPDF = chkPrintPDF.Checked
        End If
    End Sub

    Private Sub chkOptional_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptionalData.CheckedChanged
        If bIsLoading = False Then
            udtGlobal.OptionalDataFlag = chkOptionalData.Checked
        End If
    End Sub

    Private Sub chkTouchMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkTouchMode.CheckedChanged
        If bIsLoading = False Then
            udtGlobal.TouchMode = chkTouchMode.Checked
        End If
    End Sub

    ''' <summary>
    ''' Selecting a garment type stores its trimmed text in gsSettingText, which Delete uses
    ''' afterwards.
    ''' </summary>
    Private Sub lstGarmentType_Click(sender As Object, e As EventArgs) Handles lstGarmentType.SelectedIndexChanged
        gsSettingText = lstGarmentType.Text.Trim
    End Sub

    ''' <summary>
    ''' Selecting a season stores its trimmed text in gsSettingText, which Delete uses afterwards.
    ''' </summary>
    Private Sub lstSeasons_Click(sender As Object, e As EventArgs) Handles lstSeasons.SelectedIndexChanged
        gsSettingText = lstSeasons.Text.Trim
    End Sub

    ''' <summary>
    ''' All three toolbar buttons are turned off first, so each tab enables only what it needs.
    ''' btnUpgrade is not reset here.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        btnSave.Enabled = False
        btnDownload.Enabled = False
        btnDelete.Enabled = False
        ' Settings tab.
        If e.Page Is tabAll.TabPages.Item(0) Then
            btnSave.Enabled = True
            ' Program alerts tab.
        ElseIf e.Page Is tabAll.TabPages.Item(1) Then
            ' In modes other than retail, most tabs can be viewed but not saved.
            btnSave.Enabled = gbRetailMode

            ' Updates tab.
        ElseIf e.Page Is tabAll.TabPages.Item(2) Then
            btnDownload.Enabled = gbRetailMode And gbInternetConnection
            If gbRetailMode = True And gbInternetConnection = True Then
                lnkUpdate.Enabled = True
            End If
            If gbRetailMode = True And gbInternetConnection = True Then
                btnDownload.Enabled = True
            End If

            ' CheckForUpdate runs only when a connection is known. Without one, a modal message
            ' appears each time the updates tab is opened.
            lblLastUpdate.Text = "This program was last updated on " & udtGlobal.LastUpdate & "."
            If gbInternetConnection = True Then
                If CheckForUpdate() = True Then
                    lblUpdates.Text = "There is an update available for this program.  Click the Download button above to access the update.  Make sure to close this program before installing the updates."
                Else
                    lblUpdates.Text = "You are using the latest version of Cameo v8."
                End If
            Else
                sMsg = "An internet connection could not be found to check for updates."
                CustomBox(sMsg, 1)
            End If

            ' Company info.
        ElseIf e.Page Is tabAll.TabPages.Item(3) Then
            btnSave.Enabled = gbRetailMode

            ' Garment type tab.
        ElseIf e.Page Is tabAll.TabPages.Item(4) Then
            btnSave.Enabled = gbRetailMode
            btnDelete.Enabled = gbRetailMode

            ' Seasons tab.
        ElseIf e.Page Is tabAll.TabPages.Item(5) Then
            btnSave.Enabled = gbRetailMode
            btnDelete.Enabled = gbRetailMode
            ' The season list is reloaded each time this tab opens, whereas garment types are
            ' loaded once at form load.
            LoadSeasonListBox()

            ' License tab.
        ElseIf e.Page Is tabAll.TabPages.Item(6) Then
            btnUpgrade.Enabled = gbRetailMode
        End If
    End Sub
#End Region

End Class
