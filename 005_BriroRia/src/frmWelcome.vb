' Runs a welcome screen that sends the user to other screens by setting shared global flags and
' calling module-level helpers. Each navigation handler copies the current form name into
' gsPrevFormLoadedFlag before gsFormFlag is overwritten, calls UnloadPrevFormLoaded, and then
' calls ShowForm or ChangeGarmentType. Garment buttons first check the button's Tag against the
' loaded measurement chart and stop with a message when they don't match. Exit saves settings,
' deletes temp files, may start another program, and ends the application.
Imports System.IO
Imports DevExpress.XtraEditors

Public Class frmWelcome

    ''' <summary>
    ''' True only while the Load handler runs, and reset in Finally even when loading throws.
    ''' </summary>
    Private bIsloading As Boolean = False
    Dim sMsg As String
    Dim iResponse As Integer = 0

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bIsloading = True
            ' Records this form as the current form and help topic, which later click handlers
            ' copy into gsPrevFormLoadedFlag.
            gsFormFlag = Name
            gsHelpFlag = Name
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ResetStyleName(True)
            gbHideForm = False
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' The Finally block clears the style-loading flag whether or not setup succeeded.
            gbLoadStyle = False
            bIsloading = False

        End Try

    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        CenterMainPanel()

    End Sub

    ''' <summary>
    ''' Uses the form's outer size, so borders count. For example, a form 1000 wide with a 600 panel
    ''' gives x = 200. CInt rounds halves to even, so 401 / 2 gives 200. A panel larger than the
    ''' form gets a negative position.
    ''' </summary>
    Private Sub CenterMainPanel()
        ' Center the main panel of the form
        Dim x As Integer = Me.Width - panelMain.Width
        Dim y As Integer = Me.Height - panelMain.Height

        x = CInt(x / 2)
        y = CInt(y / 2)

        panelMain.Location = New System.Drawing.Point(x, y)

    End Sub

    Private Sub btnStyleCatalog_Click(sender As Object, e As EventArgs) Handles btnStyleCatalog.Click
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' Keeps the current garment type in giTempGarmentType before the catalog opens.
        giTempGarmentType = giGarmentType
        gsPrevFormLoadedFlag = gsFormFlag

        SetInitialMeasurements()
        UnloadPrevFormLoaded()
        gbOpenStyle = True
        gbSaveStyle = False
        gbPrintStyle = False
        gsFormFlag = "frmCatalog"
        ShowForm()

    End Sub

    Private Sub btnMeasurements_Click(sender As Object, e As EventArgs) Handles btnMeasurements.Click
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadPrevFormLoaded()
        gsFormFlag = "frmMeasure"
        ShowForm()

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            ' Opens two Explorer windows. A failure is logged without showing a dialog.
            Process.Start("explorer.exe", udtFilePaths.BackUpPath)
            Process.Start("explorer.exe", gsSystemPath)
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            If gbShowHelp Then frmHelp.Close()
            UpdateSettings()
            UpdateConfigSettings()

            KillTempFiles()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally

            ' Runs in Finally, so it also runs after a failed save. VB's And does not
            ' short-circuit, so all three conditions are evaluated.
            If gbExitToSysMgr And Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath + "\Cameo8.exe") Then
                Process.Start(System.IO.Path.GetFullPath(gsSystemPath + "\Cameo8.exe"))
            End If

            Application.Exit()

        End Try

    End Sub

    Private Sub mnuGarments_Click(sender As Object, e As EventArgs) Handles btnToddlers.Click, btnSwimwear.Click,
        btnSkirts.Click, btnPants.Click, btnJumpsuits.Click, btnJackets.Click, btnInfants.Click, btnDresses.Click, btnBlouses.Click,
        btnFitGarments.Click, btnAccessories.Click

        ' The button's Tag holds the garment type number.
        giGarmentType = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        ' Type 14 needs a toddler chart and 13 needs an infant chart. Type 12 refuses an infant
        ' chart. Every other type except 9 refuses either chart. Each rejection shows a message,
        ' resets giGarmentType to 0 and leaves without switching forms. For example, Tag 12 with
        ' an infant chart loaded gives the swimwear message and 0.
        Select Case giGarmentType
            Case 14
                If Not gbToddlerChart Then
                    sMsg = "You must select a toddler measurement chart before you can draft the toddler patterns."
                    iResponse = CustomBox(sMsg, 1)

                    giGarmentType = 0
                    Exit Sub

                End If

            Case 13
                If Not gbInfantChart Then
                    sMsg = "You must select an infant measurement chart before you can draft the infant patterns."
                    iResponse = CustomBox(sMsg, 1)
                    giGarmentType = 0
                    Exit Sub

                End If

            Case 12
                If gbInfantChart Then
                    sMsg = "Swimwear patterns cannot be drafted for infant measurements.  Please select a different measurement chart."
                    iResponse = CustomBox(sMsg, 1)
                    giGarmentType = 0
                    Exit Sub

                End If

            Case Else
                If gbToddlerChart And giGarmentType <> 9 Then
                    sMsg = "A toddler measurement chart is currently loaded and cannot be used to draft the garment type selected.  Please select a different measurement chart."
                    iResponse = CustomBox(sMsg, 1)

                    giGarmentType = 0
                    Exit Sub

                ElseIf gbInfantChart And giGarmentType <> 9 Then
                    sMsg = "An infant measurement chart is currently loaded and cannot be used to draft the garment type selected.  Please select a different measurement chart."
                    iResponse = CustomBox(sMsg, 1)
                    giGarmentType = 0
                    Exit Sub

                End If

        End Select

        ' Only reached when no rejection occurred, so this reloads the same Tag value.
        giGarmentType = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        frmMain.Cursor = Cursors.WaitCursor
        ' The current form is saved before unloading and changing the garment type.
        gsPrevFormLoadedFlag = gsFormFlag

        UnloadPrevFormLoaded()
        ChangeGarmentType()

    End Sub

End Class
