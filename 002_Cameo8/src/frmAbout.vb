Public Class frmAbout
    Dim bIsLoading As Boolean = True

    Private Sub frmAbout_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        'the title of the form is set here so that it shows in the window in the taskbar
        Me.Text = udtGlobal.ProgramShortName


        FillAboutForm()

        bIsLoading = False
    End Sub
    Private Sub FillAboutForm()
        '*** Set the values in the form so it is filled ith the correct information

        Me.lblTitle.Text = "Program: " & udtGlobal.ProgramTitle

        'added to format the version number from the assemblyinfo into something more enduser friendly
        Me.lblVersion.Text = "Version: " & udtGlobal.Assembly

        Me.lblCompany.Text = "Copyright: Contoso Labs Ltd."
        Me.lblUpdate.Text = "Last Update: " & udtGlobal.LastUpdate

        ' Outside retail mode the owner and key labels are hidden. Their rows stay blank because
        ' the other labels keep fixed positions.
        If gbRetailMode = True Then
            Me.lblName.Text = "Registered to: " & udtGlobal.Name

            Me.lblLicenseID.Text = "Product Key:  " & udtGlobal.LicenseID.ToString & " - " & udtGlobal.LicensePW
        Else
            Me.lblName.Visible = False
            Me.lblLicenseID.Visible = False
        End If


    End Sub

    Private Sub btnOk_Click(sender As Object, e As System.EventArgs) Handles btnOk.Click
        Me.Dispose()
    End Sub
    Private Sub linkEULA_Click(sender As Object, e As EventArgs) Handles linkEULA.Click
        Dim szFilename As String

        szFilename = GetEULALink()
        Me.linkEULA.LinkVisited = True

        ' Only opens the file when it exists. Process.Start hands it to the program Windows
        ' associates with its type. A missing file is ignored with no message.
        If System.IO.File.Exists(szFilename) Then
            Process.Start(szFilename)
        End If


    End Sub
End Class
