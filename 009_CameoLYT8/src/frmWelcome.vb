' Builds the start screen in code: a title label and six stacked buttons, each wired to a handler
' that leads to another part of the program. New, Edit and Reports dispose this form before
' opening their target. New and Edit open their target as a maximized MDI child of frmMain, and
' Reports goes through ShowForm after setting gsFormFlag. Settings and Help leave this form open,
' and Exit closes frmMain. The skin named in udtGlobal is applied on Load.
Imports DevExpress.XtraEditors

''' <summary>
''' Marker Layout's home screen: New layout (frmLayoutSetup), Edit layouts (frmLayoutEdit),
''' Reports (frmReport), Settings and Help (frmHelp), Exit.
''' </summary>
Public Class frmWelcome
    Inherits XtraForm

    Friend WithEvents btnNew As SimpleButton
    Friend WithEvents btnEdit As SimpleButton
    Friend WithEvents btnReports As SimpleButton
    Friend WithEvents btnSettings As SimpleButton
    Friend WithEvents btnHelp As SimpleButton
    Friend WithEvents btnExit As SimpleButton
    Friend WithEvents lblTitle As LabelControl

    Public Sub New()
        lblTitle = New LabelControl With {.Text = "Cameo v8 Marker Layout", .Location = New Point(40, 30), .AutoSize = True}
        lblTitle.Font = New Font("Verdana", 16, FontStyle.Bold)
        Controls.Add(lblTitle)
        btnNew = AddButton("New Layout", 0)
        btnEdit = AddButton("Edit Layouts", 1)
        btnReports = AddButton("Reports", 2)
        btnSettings = AddButton("Settings", 3)
        btnHelp = AddButton("Help", 4)
        btnExit = AddButton("Exit", 5)
        Text = "Welcome"
        Name = "frmWelcome"
    End Sub

    Private Function AddButton(ByVal sText As String, ByVal iRow As Integer) As SimpleButton
        ' Buttons are stacked 50 pixels apart from y 90, so row 5 sits at y 340; the control name
        ' drops spaces, so "New Layout" becomes btnNewLayout.
        Dim btn As New SimpleButton With {.Text = sText, .Size = New Size(220, 40), .Location = New Point(40, 90 + iRow * 50), .Name = "btn" & sText.Replace(" ", "")}
        Controls.Add(btn)
        Return btn
    End Function

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' The new-drawing flag is set before the setup form is shown, which is the only difference
        ' from the Edit path besides the target form.
        giWelcomeFlag = eLayoutSelect.NewDrawing
        Me.Dispose()
        frmLayoutSetup.MdiParent = frmMain
        frmLayoutSetup.WindowState = FormWindowState.Maximized
        frmLayoutSetup.Show()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Me.Dispose()
        frmLayoutEdit.MdiParent = frmMain
        frmLayoutEdit.WindowState = FormWindowState.Maximized
        frmLayoutEdit.Show()
    End Sub

    Private Sub btnReports_Click(sender As Object, e As EventArgs) Handles btnReports.Click
        Me.Dispose()
        ' gsFormFlag is set to frmReport before ShowForm is called.
        gsFormFlag = "frmReport"
        ShowForm()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Show and BringToFront raise frmHelp above the other windows while this form stays open
        ' behind it.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Exit closes the main MDI form, not just this one.
        frmMain.Close()
    End Sub

End Class
