' Keeps the CAD view's layer visibility in step with the checkboxes on the Flap and Finishing tab,
' and records seam settings from the Seamless tab. Every checkbox handler does nothing while
' bIsLoading is True, so filling the controls during load leaves the drawing alone. Cut and plot
' boxes that share a layer (glue line, glue windows, flap design, clear area) are paired: turning
' one on shows the layer and disables its partner, and turning it off enables the partner again.
' After any layer change the display is pushed into symbol definitions and the tool is redrawn.
' The Seamless tab handlers store flags in form fields, and the preset boxes copy their captions
' into the seam and overlay text boxes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports PLUSManaged
Imports CADEngine

Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Global Solid Hem"

#End Region

#Region "Overlay Flap"


#End Region


#Region "Global Functions"


    'PURPOSE: To turn layers on or off for Flap and Finishing Tab
    Private Sub FTCutButtons_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkFTCut1.CheckedChanged,
        chkFTCut0.CheckedChanged,
        chkFTCut2.CheckedChanged,
        chkFTCut3.CheckedChanged

        'Turns On or Off Layers on Flap
        If bIsLoading = False Then
            ' The Tag of the clicked box chooses the branch, not its name; tags 0 to 3 match
            ' chkFTCut0 to chkFTCut3. A Tag outside 0 to 3 matches no branch, so only the refresh
            ' and redraw below run.
            With CType(sender, CheckEdit)
                Select Case CInt(.Tag)

                    Case 0
                        'Layer 1 -- Glue Line
                        Select Case chkFTCut0.Checked
                            ' Unchecking the cut box hides the glue line and enables the plot box,
                            ' so the user can plot the layer instead.
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.GlueLine, False)
                                chkFTPlot0.Enabled = True
                            ' Checking cut shows the layer and forces the plot box off and
                            ' disabled, so this handler never leaves the layer marked for both cut
                            ' and plot.
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.GlueLine, True)
                                chkFTPlot0.Enabled = False
                                chkFTPlot0.Checked = False

                        End Select

                    Case 1
                        'Layer 11 -- Glue Windows
                        Select Case chkFTCut1.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.Windows, False)
                                chkFTPlot3.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.Windows, True)
                                chkFTPlot3.Enabled = False
                                chkFTPlot3.Checked = False

                        End Select

                    ' Same pairing as case 0, except the plot box is cleared before it is
                    ' disabled.
                    Case 2
                        'Layer 4 -- Flap Design
                        Select Case chkFTCut2.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.FlapDesign, False)
                                chkFTPlot7.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.FlapDesign, True)
                                chkFTPlot7.Checked = False
                                chkFTPlot7.Enabled = False

                        End Select

                    Case 3
                        'Layer 13 -- Clear Area
                        Select Case chkFTCut3.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.ClearArea, False)
                                chkFTPlot9.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.ClearArea, True)
                                chkFTPlot9.Enabled = False
                                chkFTPlot9.Checked = False

                        End Select

                End Select

                ' Runs after whichever branch matched, so symbol definitions pick up the new layer
                ' visibility before RedrawTool repaints.
                gActiveCAD.SetLayerDisplayInSymDefs(True)
                gActiveCAD.RedrawTool()
            End With

        End If
    End Sub

    'PURPOSE: To turn layers on or off for Flap and Finishing Tab
    Private Sub FTPlotButtons_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkFTPlot1.CheckedChanged,
        chkFTPlot0.CheckedChanged,
        chkFTPlot2.CheckedChanged,
        chkFTPlot3.CheckedChanged,
        chkFTPlot4.CheckedChanged,
        chkFTPlot5.CheckedChanged,
        chkFTPlot6.CheckedChanged,
        chkFTPlot7.CheckedChanged,
        chkFTPlot8.CheckedChanged,
        chkFTPlot9.CheckedChanged,
        chkFTPlot10.CheckedChanged,
        chkFTPlot13.CheckedChanged,
        chkFTPlot12.CheckedChanged,
        chkFTPlot11.CheckedChanged,
        chkFTPlot14.CheckedChanged

        ' Tags here run from 0 to 14. Each branch takes its on/off state from the checkbox it
        ' names, so the layer follows that box's current Checked value.
        If bIsLoading = False Then
            With CType(sender, CheckEdit)
                Select Case CInt(.Tag)

                    Case 0
                        'Layer 1 -- Glue Line
                        Select Case chkFTPlot0.Checked
                            ' Plot mirrors the cut pairing: off enables chkFTCut0 again, and on
                            ' disables and clears it.
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.GlueLine, False)
                                chkFTCut0.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.GlueLine, True)
                                chkFTCut0.Enabled = False
                                chkFTCut0.Checked = False
                        End Select

                    ' Layers with no cut partner just follow the box's Checked state, with no
                    ' change to any other control.
                    Case 1
                        'Layer 14 Laser Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.LaserLine, chkFTPlot1.Checked)

                    Case 2
                        'Layer 8 -- Flap Fold
                        gActiveCAD.SetLayerDisplay(CameoLayers.FoldLine, chkFTPlot2.Checked)

                    Case 3
                        'Layer 11 -- Glue Windows
                        Select Case chkFTPlot3.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.Windows, False)
                                chkFTCut1.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.Windows, True)
                                chkFTCut1.Enabled = False
                                chkFTCut1.Checked = False
                        End Select

                    Case 4
                        gActiveCAD.SetLayerDisplay(CameoLayers.VFoldLine, chkFTPlot5.Checked)

                    ' One box drives two layers, hem fold and hem cut, so they always show or hide
                    ' together.
                    Case 5
                        'Layer 7 & 17 Hem Fold & Hem Cut Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.HemFoldLine, chkFTPlot6.Checked)
                        gActiveCAD.SetLayerDisplay(CameoLayers.HemCutLine, chkFTPlot6.Checked)

                    Case 6
                        gActiveCAD.SetLayerDisplay(CameoLayers.CrimpLine, chkFTPlot10.Checked)

                    ' Unlike the other paired plot boxes, turning this one on disables chkFTCut2
                    ' without unchecking it.
                    Case 7
                        'Layer 4 -- Flap Design
                        Select chkFTPlot7.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.FlapDesign, False)
                                chkFTCut2.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.FlapDesign, True)
                                chkFTCut2.Enabled = False
                        End Select

                    Case 8
                        'Layer 15 Score Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.ScoreLine, chkFTPlot8.Checked)

                    Case 9
                        'Layer 13 -- Clear Area
                        Select Case chkFTPlot9.Checked
                            Case False
                                gActiveCAD.SetLayerDisplay(CameoLayers.ClearArea, False)
                                chkFTCut3.Enabled = True
                            Case True
                                gActiveCAD.SetLayerDisplay(CameoLayers.ClearArea, True)
                                chkFTCut3.Enabled = False
                                chkFTCut3.Checked = False
                        End Select

                    Case 10
                        'Layer 15 Score Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.ScoreLine, chkFTPlot10.Checked)

                    Case 11
                        'Layer 5 Modify Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.ModifyLine, chkFTPlot11.Checked)

                    Case 12
                        'Layer 9 Marks
                        gActiveCAD.SetLayerDisplay(CameoLayers.Marks, chkFTPlot12.Checked)

                    Case 13
                        'Layer 10 Redefined
                        gActiveCAD.SetLayerDisplay(CameoLayers.Redefined, chkFTPlot13.Checked)

                    Case 14
                        'Layer 6 Extend Line
                        gActiveCAD.SetLayerDisplay(CameoLayers.ExtendLine, chkFTPlot14.Checked)

                End Select

                ' As in the cut handler, refresh and redraw happen once per click, whichever tag
                ' matched.
                gActiveCAD.SetLayerDisplayInSymDefs(True)
                gActiveCAD.RedrawTool()
            End With

        End If


    End Sub

#End Region

#Region "Seamless Tab"

    'PURPOSE: To Set Flap for Mitre Seam
    Private Sub chkSLMitre_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSLMitre.CheckedChanged
        ' The handler only stores the flag in bMitreSeam; it makes no change to the drawing
        ' itself.
        If bIsLoading = False Then
            bMitreSeam = chkSLMitre.Checked
        End If
    End Sub

    'PURPOSE: To Set Flap Backgound Color
    Private Sub chkSLSetColor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSLSetColor.CheckedChanged
        ' While loading, bSLSetColor keeps the value it already had; after loading it tracks the
        ' box exactly.
        If bIsLoading = False Then
            bSLSetColor = chkSLSetColor.Checked
        End If
    End Sub

    ''' <summary>
    ''' Checks the seam allowance text, then, if the colour flag is set, copies iSLColor into
    ''' colBoundary. The check compares text, so only an empty box or exactly "0" is rejected, while
    ''' "0.0" or " 0" pass. On rejection the method stores the message box result, puts focus back
    ''' in txtSL and leaves whichever button was pressed.
    ''' </summary>
    Private Sub cmdSLApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdSLApply.Click
        If txtSL.Text = "" Or txtSL.Text = "0" Then
            sMsg = "Please enter seam allowance."
            iResponse = CustomBox(sMsg, vbOKCancel)
            txtSL.Focus()
            Exit Sub
        End If

        ' When bSLSetColor is False, colBoundary is left unchanged.
        If bSLSetColor = True Then
            colBoundary = iSLColor

        End If

    End Sub
    ''' <summary>
    ''' Preset boxes for the seam allowance: clicking one copies its caption into txtSL. It is wired
    ''' to Click rather than CheckedChanged, so it runs on every click.
    ''' </summary>
    Private Sub chkSL_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSL4.Click, chkSL7.Click, chkSL6.Click, chkSL5.Click, chkSL3.Click, chkSL2.Click, chkSL1.Click, chkSL0.Click
        Dim dThicknessFactor As Double

        Try


            ' The caption is converted to Double implicitly, so a caption of "0.5" gives 0.5. A
            ' caption that is not a number throws, and the Catch logs it without a dialog.
            dThicknessFactor = CType(sender, CheckEdit).Text

            ' A preset only replaces an existing value; an empty txtSL stays empty.
            If Not txtSL.Text = "" Then
                ' ToString uses the current culture, so 0.5 shows as "0,5" where the comma is the
                ' decimal separator.
                txtSL.Text = dThicknessFactor.ToString()

            End If

        Catch myerror As Exception
            ' The method name is read by reflection so the log entry names this handler.
            Dim sFunName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sFunName, myerror)

        End Try
    End Sub

    ''' <summary>
    ''' Same preset pattern for the overlay factor: the clicked box's caption goes into txtOF, but
    ''' only if txtOF already holds text.
    ''' </summary>
    Private Sub chkOF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOF4.Click, chkOF7.Click, chkOF6.Click, chkOF5.Click, chkOF3.Click, chkOF2.Click, chkOF1.Click, chkOF0.Click
        Dim dOverlayFactor As Double

        Try


            dOverlayFactor = CType(sender, CheckEdit).Text

            If Not txtOF.Text = "" Then
                ' The Double is assigned to Text by implicit conversion, which also formats it
                ' with the current culture.
                txtOF.Text = dOverlayFactor

            End If

        Catch myerror As Exception
            Dim sFunName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sFunName, myerror)

        End Try
    End Sub


#End Region


End Class
