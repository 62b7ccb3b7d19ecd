' Event handlers and fill routines for part of the settings form. They launch the upgrade wizard
' or the download page and then end the process, and they map body-type option clicks onto
' udtGlobal.BodyType. They also let the user pick or clear the company logo and watermark, and
' they fill the font, font size, section divider and skin combos. The handlers write straight into
' the shared udtGlobal, udtCompany and udtGuideText structures. The divider handler ignores
' changes while bIsLoading is set, so a selection made while the form is being filled is not
' written back.
Imports System.IO

Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Style Settings"

#Region "Upgrade Styles"

    ''' <summary>
    ''' Acts only in retail mode and only when the wizard executable exists in gsSystemPath;
    ''' otherwise the click does nothing. Once both checks pass, the End in Finally ends the
    ''' application whether Process.Start succeeds or throws. The error path logs through
    ''' GeneralErrorNoDialog before the process ends.
    ''' </summary>
    Private Sub btnUpgrade_Click(sender As Object, e As EventArgs) Handles btnUpgrade.Click
        If gbRetailMode Then
            If File.Exists(gsSystemPath & "\Cameo8UpgradeWizard.exe") Then
                Try
                    ' GetFullPath turns the concatenated path into an absolute one, resolving a
                    ' relative gsSystemPath against the current directory.
                    Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\Cameo8UpgradeWizard.exe"))
                    If gbShowHelp = True Then
                        frmHelp.Close()
                    End If

                    ' Reached only if the launch and the help-window close did not throw; a throw
                    ' skips it and goes to the Catch and then End.
                    UpdateSettings()
                Catch ex As Exception

                    Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                    GeneralErrorNoDialog(st, ex)
                Finally
                    End
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Body Types"

    ''' <summary>
    ''' Handles the second group of body-type options, whose Tag is offset by 3: a Tag of 4 stores
    ''' BodyType 1, and a Tag of 5 stores 2. Unlike optBodyType012, it reloads the garment type list
    ''' after storing the value.
    ''' </summary>
    Private Sub optBodyType345(sender As Object, e As EventArgs) Handles _
        optBodyType3.Click, optBodyType4.Click, optBodyType5.Click

        ' The option's Tag carries its number. A Tag that CInt cannot convert throws here, and
        ' nothing in this handler catches it.
        Dim iValue As Integer = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtGlobal.BodyType = iValue - 3
        LoadGarmentTypeListBox()
    End Sub

    ''' <summary>
    ''' Stores the Tag unchanged as the body type and, unlike the handler above, does not reload the
    ''' garment type list.
    ''' </summary>
    Private Sub optBodyType012(sender As Object, e As EventArgs) Handles optBodyType0.Click, optBodyType1.Click,
        optBodyType2.Click

        Dim iValue As Integer = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtGlobal.BodyType = iValue
    End Sub

#End Region

#End Region

#Region "Image Controls"
    ''' <summary>
    ''' Lets the user choose a logo image. The chosen file's own name is discarded: udtCompany.Logo
    ''' always becomes company_logo followed by whatever GetFileExtension returns for the chosen
    ''' path. Cancel or an empty file name leaves everything unchanged.
    ''' </summary>
    Private Sub btnLogo_Click(sender As Object, e As EventArgs) Handles btnLogo.Click

        Dim sPic As String

        Dim sPath As String = gsSystemPath & "\Styles\Reports\"

        Dim sFilePath As String
        Dim sExt As String
        Dim iDIV As Integer

        iDIV = 1

        ' With AddExtension on and DefaultExt set to .png, a name typed without an extension gets
        ' .png appended. Blanking FileName stops the previous choice from being offered again.
        OD1.DefaultExt = ".png"
        OD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        OD1.AddExtension = True
        OD1.FileName = ""


        If OD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            sFilePath = OD1.FileName

            If sFilePath <> "" Then

                sExt = GetFileExtension(sFilePath)
                sPic = "company_logo" & sExt
                ' The name is stored before OpenPhoto is called, and nothing here catches errors,
                ' so an exception from OpenPhoto leaves the new name in udtCompany.Logo.
                udtCompany.Logo = sPic
                OpenPhoto(iDIV, sPath, sPic, sFilePath)

            End If


        End If

    End Sub

    ''' <summary>
    ''' Clears only the preview and the stored name; no file under Styles\Reports is touched here.
    ''' </summary>
    Private Sub btnClearLogo_Click(sender As Object, e As EventArgs) Handles btnClearLogo.Click
        picLogo.Image = Nothing
        udtCompany.Logo = ""

    End Sub

    ''' <summary>
    ''' Same flow as btnLogo_Click, but the fixed name is company_watermark, and the file goes to
    ''' OpenImages with iDIV 2 and the extra argument 50.
    ''' </summary>
    Private Sub btnWatermark_Click(sender As Object, e As EventArgs) Handles btnWatermark.Click
        Dim sPath As String = gsSystemPath & "\Styles\Reports\"

        Dim sPic As String
        Dim sFilePath As String
        Dim sExt As String
        Dim iDIV As Integer

        iDIV = 2

        OD1.DefaultExt = ".png"
        OD1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        OD1.AddExtension = True
        OD1.FileName = ""

        If OD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            sFilePath = OD1.FileName

            If sFilePath <> "" Then
                sExt = GetFileExtension(sFilePath)
                sPic = "company_watermark" & sExt
                udtCompany.Watermark = sPic
                OpenImages(iDIV, sPath, sPic, sFilePath, 50)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears only the preview and the stored watermark name, mirroring btnClearLogo_Click.
    ''' </summary>
    Private Sub btnClearWatermark_Click(sender As Object, e As EventArgs) Handles btnClearWatermark.Click
        picWatermark.Image = Nothing
        udtCompany.Watermark = ""
    End Sub
#End Region

#Region "Upgrade"

    ''' <summary>
    ''' Opens the download link and ends the application, but only when gbInternetConnection is set;
    ''' offline, the click does nothing and shows no message. End sits inside Try after the launch.
    ''' An exception from Process.Start or UpdateSettings therefore skips End, is shown by
    ''' GeneralError, and the application keeps running.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.ItemClick
        Dim sURL As String

        ' The link is fetched before the connectivity check, so GetDownloadLink runs even when
        ' offline.
        sURL = GetDownloadLink()

        If gbInternetConnection Then
            Try
                Process.Start(sURL)
                If gbShowHelp = True Then
                    frmHelp.Close()
                End If

                UpdateSettings()
                End
            Catch ex As Exception

                Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(st, ex)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens the release notes when online. Offline, it shows a message with style 1, the value of
    ''' MsgBoxOk. Process.Start is not wrapped in Try here, so a launch failure propagates out of
    ''' the handler.
    ''' </summary>
    Private Sub lnkUpdate_Click(sender As Object, e As EventArgs) Handles lnkUpdate.Click
        Dim sURL As String

        sURL = GetReleaseNotesLink()

        If gbInternetConnection Then
            Process.Start(sURL)

        Else
            sMsg = "An internet connection is required to access release notes.  Please connect to the internt and try again."
            CustomBox(sMsg, 1)

        End If
    End Sub
#End Region

#Region "Guide Text Styling"

    ''' <summary>
    ''' Fills the four guide-text font combos by enumerating FontFamily.Families once per combo.
    ''' Three combos are cleared first, but cboTableBodyFont is not, so each call appends to its
    ''' existing items. An exception stops filling at that point, is reported by GeneralError, and
    ''' leaves the later combos unfilled.
    ''' </summary>
    Private Sub FillFontCombo()

        Try
            cboSectionTitleFont.Properties.Items.Clear()

            For Each family In FontFamily.Families
                cboSectionTitleFont.Properties.Items.Add(family.Name)
            Next

            cboStepLabelFont.Properties.Items.Clear()

            For Each family In FontFamily.Families
                cboStepLabelFont.Properties.Items.Add(family.Name)
            Next

            cboBodyFont.Properties.Items.Clear()

            For Each family In FontFamily.Families
                cboBodyFont.Properties.Items.Add(family.Name)
            Next

            For Each family In FontFamily.Families
                cboTableBodyFont.Properties.Items.Add(family.Name)
            Next

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears each of the five size combos and fills it with the Integers 6 to 24 inclusive, 19
    ''' entries. Do…Loop Until tests after adding, so 24 is added and the loop stops once i reaches
    ''' 25. There is no Try here, so an exception reaches the caller.
    ''' </summary>
    Private Sub FillFontSizeCombos()
        Dim i As Integer = 6
        ' section title font size
        cboSectionTitleFontSize.Properties.Items.Clear()
        i = 6
        Do
            cboSectionTitleFontSize.Properties.Items.Add(i)
            i = i + 1
        Loop Until i > 24

        ' step label font size
        cboStepLabelFontSize.Properties.Items.Clear()
        i = 6
        Do
            cboStepLabelFontSize.Properties.Items.Add(i)
            i = i + 1
        Loop Until i > 24

        ' body font size
        cboBodyFontSize.Properties.Items.Clear()
        i = 6
        Do
            cboBodyFontSize.Properties.Items.Add(i)
            i = i + 1
        Loop Until i > 24

        ' table body font size
        cboTableBodyFontSize.Properties.Items.Clear()
        i = 6
        Do
            cboTableBodyFontSize.Properties.Items.Add(i)
            i = i + 1
        Loop Until i > 24

        ' section divider font size
        cboSectionDividerFontSize.Properties.Items.Clear()
        i = 6
        Do
            cboSectionDividerFontSize.Properties.Items.Add(i)
            i = i + 1
        Loop Until i > 24
    End Sub

    ''' <summary>
    ''' Adds eleven divider patterns in a fixed order, and that order is what gets saved.
    ''' cboSectionDivider_SelectedIndexChanged stores the selected index, so index 0 is the
    ''' underscore line and index 10 the &lt;&gt; pattern. Inserting or reordering entries changes
    ''' which pattern an already stored index selects.
    ''' </summary>
    Private Sub FillSectionDividerStyleCombo()

        Try
            cboSectionDivider.Properties.Items.Clear()
            cboSectionDivider.Properties.Items.Add("___________________________")
            cboSectionDivider.Properties.Items.Add("-------------------------------------")
            cboSectionDivider.Properties.Items.Add("====================")
            cboSectionDivider.Properties.Items.Add("++++++++++++++++++++")
            cboSectionDivider.Properties.Items.Add("***************************")
            cboSectionDivider.Properties.Items.Add("~~~~~~~~~~~~~~~~~~~~~~")
            cboSectionDivider.Properties.Items.Add("^^^^^^^^^^^^^^^^^^^^^^")
            cboSectionDivider.Properties.Items.Add(".................................................")
            cboSectionDivider.Properties.Items.Add("--.--.--.--.--.--.--.--.--.--.--.--.--")
            cboSectionDivider.Properties.Items.Add("--- --- --- --- --- --- --- --- --- ---")
            cboSectionDivider.Properties.Items.Add("<><><><><><><><><><><><><><>")

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    Private Sub cboSectionDivider_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cboSectionDivider.SelectedIndexChanged
        ' While the form is being populated, setting the combo to its saved entry must not count
        ' as a user choice, so the handler exits.
        If bIsLoading Then Exit Sub

        ' SelectedIndex is -1 when nothing is selected, and that value is stored as it is.
        udtGuideText.iSectionDividerStyle = cboSectionDivider.SelectedIndex
    End Sub
#End Region

#Region "Skins"

    ''' <summary>
    ''' Adds 21 skin names as display text, without clearing the list first, so each call appends
    ''' another full set. The current skin is shown by setting cmbSkin.Text to SetSkinNameForDisplay
    ''' of the stored name. That shows a list entry only if the function returns one of these exact
    ''' strings.
    ''' </summary>
    Private Sub LoadSkins()

        cmbSkin.Properties.Items.Add("Metropolis")
        cmbSkin.Properties.Items.Add("Metropolis Dark")

        cmbSkin.Properties.Items.Add("Win 7 Classic")
        cmbSkin.Properties.Items.Add("Mac Skin")

        cmbSkin.Properties.Items.Add("Stitches")

        cmbSkin.Properties.Items.Add("Stardust")

        cmbSkin.Properties.Items.Add("Sharp")
        cmbSkin.Properties.Items.Add("Dark Side")
        cmbSkin.Properties.Items.Add("Darkroom")

        cmbSkin.Properties.Items.Add("Black")
        cmbSkin.Properties.Items.Add("Blue")
        cmbSkin.Properties.Items.Add("Dark Gray")
        cmbSkin.Properties.Items.Add("Light Gray")
        cmbSkin.Properties.Items.Add("Gray")
        cmbSkin.Properties.Items.Add("Silver")

        cmbSkin.Properties.Items.Add("Pink")
        cmbSkin.Properties.Items.Add("Springtime")
        cmbSkin.Properties.Items.Add("Summertime")
        cmbSkin.Properties.Items.Add("Valentine")
        cmbSkin.Properties.Items.Add("Halloween")
        cmbSkin.Properties.Items.Add("Christmas")

        cmbSkin.Text = SetSkinNameForDisplay(udtGlobal.SkinName)

    End Sub

#End Region

End Class
