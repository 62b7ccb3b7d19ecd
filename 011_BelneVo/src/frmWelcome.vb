' Home screen that opens each part of the program. InitializeComponent places eight buttons in a
' loop, two to a row, and Resize keeps their panel centred. Most buttons open a setup form
' maximized inside frmMain through OpenChild. The charts button closes this form and goes through
' gsFormFlag and ShowForm instead. The tag buttons set giTagFrameFlag before opening frmTagsSetup,
' Settings opens as a modal dialog, Help opens beside this form, and Exit saves settings and ends
' the application.
Imports DevExpress.XtraEditors

''' <summary>
''' Made to Fit's home screen inside frmMain: measurement charts, alter patterns, grade tags,
''' change tags, edit, settings, help and exit.
''' </summary>
Public Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents panelMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCharts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAlter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTags As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnChangeTags As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton

    Private bIsLoading As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.panelMain = New DevExpress.XtraEditors.PanelControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.btnCharts = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAlter = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTags = New DevExpress.XtraEditors.SimpleButton()
        Me.btnChangeTags = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.panelMain.SuspendLayout()
        Me.SuspendLayout()

        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Location = New System.Drawing.Point(20, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Made To Fit"
        Me.panelMain.Controls.Add(Me.lblTitle)

        Dim Buttons() As DevExpress.XtraEditors.SimpleButton = {btnCharts, btnAlter, btnTags, btnChangeTags, btnEdit, btnSettings, btnHelp, btnExit}
        Dim Captions() As String = {"Measurement Charts", "Alter Patterns", "Grade Tags", "Change Tags", "Edit Patterns", "Settings", "Help", "Exit"}
        Dim Names() As String = {"btnCharts", "btnAlter", "btnTags", "btnChangeTags", "btnEdit", "btnSettings", "btnHelp", "btnExit"}
        For i As Integer = 0 To Buttons.Length - 1
            Buttons(i).Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
            Buttons(i).Appearance.Options.UseFont = True
            Buttons(i).Location = New System.Drawing.Point(20 + (i Mod 2) * 230, 70 + (i \ 2) * 60)
            Buttons(i).Name = Names(i)
            Buttons(i).Size = New System.Drawing.Size(210, 45)
            Buttons(i).TabIndex = i
            Buttons(i).Text = Captions(i)
            Me.panelMain.Controls.Add(Buttons(i))
        Next

        Me.panelMain.Location = New System.Drawing.Point(0, 0)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(480, 320)

        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.panelMain)
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Me.Name = "frmWelcome"
        Me.Text = "Made To Fit"
        Me.panelMain.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Each load records this form in gsFormFlag and gsHelpFlag and resets giWelcomeFlag to
            ' 0.
            giWelcomeFlag = 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Centres the 480 by 320 panel. Math.Max stops it going off the top or left edge: a
        ' 400-wide client area gives (400 - 480) \ 2 = -40, which is clamped to 0.
        panelMain.Location = New Point(Math.Max(0, (Me.ClientSize.Width - panelMain.Width) \ 2), Math.Max(0, (Me.ClientSize.Height - panelMain.Height) \ 2))
    End Sub

    ''' <summary>The welcome form closes before the screen the user chose opens in frmMain.</summary>
    Private Sub OpenChild(ByVal frm As Form)
        ' MdiParent is set before Show so the form opens inside frmMain. The child is shown first,
        ' and only then does this form close.
        frm.MdiParent = frmMain
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
        Me.Close()
    End Sub

    Private Sub btnCharts_Click(sender As Object, e As EventArgs) Handles btnCharts.Click
        ' Unlike the other screens, the charts screen is opened by closing this form first and
        ' then setting gsFormFlag for ShowForm.
        Me.Close()
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub btnAlter_Click(sender As Object, e As EventArgs) Handles btnAlter.Click
        OpenChild(frmAlterSetup)
    End Sub

    Private Sub btnTags_Click(sender As Object, e As EventArgs) Handles btnTags.Click
        ' 0 makes frmTagsSetup lead to frmTags, and 1 to frmChangeTags with the title "Change
        ' Tags". It must be set before OpenChild loads that form.
        giTagFrameFlag = 0
        OpenChild(frmTagsSetup)
    End Sub

    Private Sub btnChangeTags_Click(sender As Object, e As EventArgs) Handles btnChangeTags.Click
        giTagFrameFlag = 1
        OpenChild(frmTagsSetup)
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        OpenChild(frmEditSetup)
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        ' Modal. frmPrintSettings hides on OK rather than closing, so this default instance is
        ' reused.
        frmPrintSettings.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            ' Help is closed only when gbShowHelp is set.
            If gbShowHelp Then frmHelp.Close()
            UpdateSettings()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs in Finally, so the application still exits if closing help or UpdateSettings
            ' throws.
            System.Windows.Forms.Application.Exit()
        End Try
    End Sub

End Class
