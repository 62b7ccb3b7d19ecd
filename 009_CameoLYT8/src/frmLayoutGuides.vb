' Shows a topmost guide window in which the user enters a horizontal and a vertical guide
' position, picks a color and a line width, and draws guide lines on the active CAD drawing. Apply
' reads the entries into shared globals, and SetMarkerGuides draws the guides on the GUIDES layer.
' Done and the form's closing path both end in CloseDocker, which saves the window position,
' switches back to the select tool and disposes the form.
Imports DevExpress.XtraEditors

Public Class frmLayoutGuides
    Dim bIsLoading As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmDocker_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CloseDocker()
    End Sub

    Private Sub frmDocker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gbShowDocker = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    Me.Height += 40
                    Me.Width += 25
                Case Else

            End Select
            Me.TopMost = True

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs in Finally, so the loading flag clears even when skin setup throws.
            bIsLoading = False
        End Try
    End Sub

    Friend Sub CloseDocker()
        gbShowDocker = False
        udtFormSettings.formDockerPt = Me.Location

        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        ' The current tool is copied to glPrevUserTool before it is overwritten with SELECT on the
        ' next line.
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = eyeTOOL.SELECT

        UpdateLayoutSettings()

        gbShowDocker = False
        Me.Dispose()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        CloseDocker()
    End Sub

    Private Sub btnApplyGuide_Click(sender As Object, e As EventArgs) Handles btnApplyGuide.Click
        ' Exactly "0" skips parsing; empty or non-numeric text counts as 0.
        If txtXGuide.Text <> "0" Then
            If Not Double.TryParse(txtXGuide.Text, gdXGuide) Then gdXGuide = 0.0
        Else
            gdXGuide = 0.0
        End If
        If txtYGuide.Text <> "0" Then
            If Not Double.TryParse(txtYGuide.Text, gdYGuide) Then gdYGuide = 0.0
        Else
            gdYGuide = 0.0
        End If
        ' The color comes from the picker when Apply is pressed, while the width is whichever
        ' width button was clicked last.
        colGuideColor = cboWidth0.Color
        SetMarkerGuides()
        txtXGuide.Text = "0"
        txtYGuide.Text = "0"
    End Sub

    Private Sub SetMarkerGuides()
        Dim pt1, pt2 As Point2d

        ' Color, layer and width are set before drawing so both guides use them, then reset to the
        ' default layer, black and width 0 so later drawing is unaffected.
        gActiveCAD.SetColor(-1, colGuideColor)
        gActiveCAD.SetLayer(-1, eLayers.GUIDES)
        gActiveCAD.SetLineWidth(-1, glGuideWidth)

        ' Zero means "no guide", so a guide cannot be placed at position 0. The horizontal entry
        ' sets Y, negated: entering 12 draws from (0,-12) to (FLength,-12).
        If gdXGuide <> 0 Then
            pt1.X = 0
            pt1.Y = -gdXGuide
            pt2.X = udtLayout.FLength
            pt2.Y = -gdXGuide

            AddGuideLineBP(pt1, pt2)
        End If

        If gdYGuide <> 0 Then
            ' The vertical entry sets X: entering 5 draws from (5,0) to (5,-FWidth).
            pt1.X = gdYGuide
            pt1.Y = 0
            pt2.X = gdYGuide
            pt2.Y = -udtLayout.FWidth

            AddGuideLineBP(pt1, pt2)
        End If
        gActiveCAD.SetLayer(-1, eLayers.DEFAULT)
        gActiveCAD.SetColor(-1, Color.Black)
        gActiveCAD.SetLineWidth(-1, 0)

        gActiveCAD.ZoomAllTool()
    End Sub

    Private Sub chbtnWidth0_CheckedChanged(sender As Object, e As EventArgs) Handles Width4.Click, Width3.Click, Width2.Click, Width1.Click, Width0.Click
        ' Each width button's Tag holds its width, so one handler serves all five buttons.
        glGuideWidth = CInt(CType(sender, CheckButton).Tag)
    End Sub
End Class
