''' <summary>
''' A topmost docker form that turns a measured "from" length and a wanted "to" length into one
''' uniform scale factor and applies it to the current CAD selection. On load it takes the theme,
''' saved docker position and unit abbreviation from shared globals. The two pick buttons fill the
''' length boxes from GetEntityLength. The apply handler derives the factor and scales the selection
''' about the center of its first selected object, then deselects and redraws.
''' </summary>
Public Class frmCalcScale

    Private sMsg As String
    Private dCalcScale As Double

    Private Sub frmCalcScale_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseDocker()
    End Sub

    Private Sub frmCalcScale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'load current theme into this form
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Me.TopMost = True
            'set to default screen location for the docker
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                ' A saved X within 200 of the display's right edge also falls back to (500,500).
                If udtFormSettings.formDockerPt.X > (udtDisplay.Width - 200) Then
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = New Point(500, 500)
                Else
                    'set to the last saved location
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = udtFormSettings.formDockerPt
                End If
            End If

            lblCalcScaleUnits0.Text = udtGlobal.sUnitsAbr
            lblCalcScaleUnits1.Text = udtGlobal.sUnitsAbr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub cmdCalcScaleApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCalcScaleApply.Click
        Dim i As Integer
        Dim d As Double
        Dim dTo As Double
        Dim iCase As Integer
        Dim ptScale As Point2d
        Dim oTgt As Long = -1

        Try
            If gActiveCAD.IsAnythingSelected Then
                iCase = 1
                ' Both lengths are divided by the same unit factor, so their ratio, and thus the
                ' scale, is the same whatever the units. Non-numeric text makes CDbl throw, and
                ' the Catch passes that to GeneralError.
                dTo = (CDbl(txtScaleTo.Text) / udtGlobal.dUnits)
                d = (CDbl(txtScaleFrom.Text) / udtGlobal.dUnits)
                If d = 0 Then
                    sMsg = "Please enter a non-zero length to scale from."
                    CustomBox(sMsg, vbOK)
                    Exit Sub
                End If
                If d < dTo Then
                    iCase = 2
                End If
                ' This is the percent change. From 10 to 5 gives 50, case 1 and factor 0.5. From
                ' 10 to 15 gives 50, case 2 and factor 1.5. Equal lengths give factor 1.
                dCalcScale = Math.Abs(dTo * 100.0 / d - 100.0)

                Select Case iCase
                    Case 1
                        'scale down
                        ptScale.X = (100.0 - dCalcScale) / 100.0
                        ptScale.Y = (100.0 - dCalcScale) / 100.0
                    Case 2
                        'scale up
                        ptScale.X = (100.0 + dCalcScale) / 100.0
                        ptScale.Y = (100.0 + dCalcScale) / 100.0
                End Select

                ' The base point in the shared gdpP0 is the center of the first selected object
                ' only.
                gActiveCAD.FirstSelected(oTgt)
                i = gActiveCAD.GetKind(oTgt)
                gActiveCAD.ComputeCenter(oTgt, gdpP0.X, gdpP0.Y)

                'scale the objects selected about the base point
                ScaleSelectedBP(gdpP0, ptScale)

                'clean up
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                sMsg = "Please select objects to scale."
                CustomBox(sMsg, vbOK)
            End If

            'clean up
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub TMSign0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMSign0.Click
        Dim d As Double = GetEntityLength()
        ' The length is rounded to the configured number of decimals before it is shown.
        txtScaleFrom.Text = Math.Round(d, udtGlobal.RoundUnits).ToString
    End Sub

    Private Sub TMSign4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMSign4.Click
        Dim d As Double = GetEntityLength()
        txtScaleTo.Text = Math.Round(d, udtGlobal.RoundUnits).ToString
    End Sub
End Class
