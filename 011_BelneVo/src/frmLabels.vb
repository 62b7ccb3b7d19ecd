''' <summary>
''' The labels frmAlter writes on each altered piece (gsPatternLabels): up to ten lines. OK keeps
''' the lines and turns labelling on when any line has text.
''' </summary>
Public Class frmLabels
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtLabel0, txtLabel1, txtLabel2, txtLabel3, txtLabel4, txtLabel5, txtLabel6, txtLabel7, txtLabel8, txtLabel9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        txtLabel0 = New FocusedTextBox.FocusedTextBox() : txtLabel1 = New FocusedTextBox.FocusedTextBox()
        txtLabel2 = New FocusedTextBox.FocusedTextBox() : txtLabel3 = New FocusedTextBox.FocusedTextBox()
        txtLabel4 = New FocusedTextBox.FocusedTextBox() : txtLabel5 = New FocusedTextBox.FocusedTextBox()
        txtLabel6 = New FocusedTextBox.FocusedTextBox() : txtLabel7 = New FocusedTextBox.FocusedTextBox()
        txtLabel8 = New FocusedTextBox.FocusedTextBox() : txtLabel9 = New FocusedTextBox.FocusedTextBox()
        Dim Boxes() As FocusedTextBox.FocusedTextBox = {txtLabel0, txtLabel1, txtLabel2, txtLabel3, txtLabel4, txtLabel5, txtLabel6, txtLabel7, txtLabel8, txtLabel9}
        For i As Integer = 0 To 9
            Boxes(i).Location = New System.Drawing.Point(12, 12 + i * 30)
            Boxes(i).Name = "txtLabel" & i
            Boxes(i).Size = New System.Drawing.Size(300, 24)
            Boxes(i).TabIndex = i
            Me.Controls.Add(Boxes(i))
        Next
        btnOK = New DevExpress.XtraEditors.SimpleButton()
        btnOK.Location = New System.Drawing.Point(106, 316)
        btnOK.Name = "btnOK"
        btnOK.Size = New System.Drawing.Size(100, 32)
        btnOK.Text = "OK"
        btnCancel = New DevExpress.XtraEditors.SimpleButton()
        btnCancel.Location = New System.Drawing.Point(212, 316)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New System.Drawing.Size(100, 32)
        btnCancel.Text = "Cancel"
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.ClientSize = New System.Drawing.Size(326, 360)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmLabels"
        Me.Text = "Pattern Labels"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmLabels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The txtLabel array must be filled before the loop reads it.
        LoadLabelControlArrays()
        For i As Integer = 0 To 9
            txtLabel(i).Text = gsPatternLabels(i)
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Reset first, so clearing every box turns labelling off.
        gbAddLabels = False
        giLabelCount = 0
        For i As Integer = 0 To 9
            gsPatternLabels(i) = txtLabel(i).Text
            If txtLabel(i).Text <> "" Then
                gbAddLabels = True
                ' The count runs to the last box with text, counting any blank boxes in between:
                ' boxes 0 and 3 filled give a count of 4.
                giLabelCount = i + 1
            End If
        Next
        ' AddLabels writes giLabelCount lines on each piece marked here: every piece (XData piece numbers 10 to 99).
        ReDim gbPatternSelected(89)
        For i As Integer = 0 To 89
            gbPatternSelected(i) = True
        Next
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel leaves gsPatternLabels, gbAddLabels and giLabelCount as they were.
        Me.Hide()
    End Sub

End Class
