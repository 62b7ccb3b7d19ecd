' Previews the current garment style's patterns and lets the user save the style under a name.
' Load points the shared CAD references at this form's viewers, then builds the pattern files,
' draws them and fills the summary document. The sloper, flip and square checkboxes redraw the
' patterns after loading; bIsLoading keeps them from redrawing while Load sets their initial
' values. In retail mode, saving checks the name, asks before replacing an existing record, writes
' the patterns, the style record, the tech drawings and the summary files, then opens the next
' form.
#Region " frmSave.vb - Save File "

Option Explicit On

Imports System.IO
Imports CADEngine.NET
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Public Class frmSave

    Dim iResponse As Integer
    Dim sMsg As String
    Dim lWidth As Long
    Dim lHeight As Long
    ''' <summary>
    ''' Starts True so that the change handlers do nothing while Load sets the list box and checkbox
    ''' values. The Finally block in Load clears it even when loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim bFlipPatterns As Boolean = False
    ''' <summary>
    ''' Set only after a retail save finishes. Cancel reads it to decide whether to ask the user
    ''' about saving.
    ''' </summary>
    Dim bStyleSaved As Boolean = False
    Dim sImageName As String

    Private Sub frmSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            gsFormFlag = Name
            gsHelpFlag = Name
            Cursor = Cursors.WaitCursor
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The shared CAD references are assigned before any drawing routine below runs.
            gActiveCAD = CADAll
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            'DESCRIPTION:   Fill the patterns structures
            LoadSaveArrays()

            'DESCRIPTION:   Load the symbol files
            LoadDrawingSymbolFiles()
            LoadStyleNameListBox()
            gbStyleSaved = False

            btnSave.Enabled = True

            udtStyle.StyleActive = True

            chkSloper.Checked = udtGlobal.ShowSloper

            udtStyle.StyleName = String.Empty
            txtStyleName.Text = String.Empty
            lstStyles.SelectedIndex = -1

            ' When no garment type is set, the form uses DRESS. The Select Case below then
            ' disables the sloper option for it.
            If giGarmentType = enumGarmentType.NOGARMENTTYPE Then
                giGarmentType = enumGarmentType.DRESS
            End If

            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False

            CADAll.SetTextHeight(-1, udtText.TextHeight)
            CADTorso.SetTextHeight(-1, udtText.TextHeight)
            CADCollar.SetTextHeight(-1, udtText.TextHeight)
            CADSleeve.SetTextHeight(-1, udtText.TextHeight)
            CADLower.SetTextHeight(-1, udtText.TextHeight)
            CADPocket.SetTextHeight(-1, udtText.TextHeight)
            CADFacing.SetTextHeight(-1, udtText.TextHeight)

            'DEFAULT
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(True)

            chkSloper.Checked = udtGlobal.ShowSloper
            chkSquare.Checked = udtGlobal.PrintSquare

            ' Dress and miscellaneous costume always hide the sloper. Because bIsLoading is still
            ' True, unchecking the box here does not start a redraw.
            Select Case giGarmentType
                Case enumGarmentType.DRESS, enumGarmentType.MISCCOSTUME
                    chkSloper.Enabled = False
                    chkSloper.Checked = False
            End Select

            'DESCRIPTION:   Open the files in Generic CAD and create the first generic file
            CreatePatternFiles()

            'DESCRIPTION:   Draw the slopers on the pattern
            OpenStyle()

            'DESCRIPTION:   Draw a bounding box for plotting pattern
            If chkSquare.Checked Then
                ' The bounding rectangle is drawn only when the square option is on.
                PrintRectangle()
            End If

            ChangeCameoLayers()

            'DESCRIPTION:   Save these pattern images to be used on quote docs
            If gbRetailMode = True Then SaveTempTechDrawings()

            If giGarmentType = enumGarmentType.MISCCOSTUME Then EnableAccessoriesForSummary()

            DisplaySummaries(1)

            ' Zooms all three viewers to fit once drawing is done. The Resize handler repeats this
            ' so the patterns stay fitted when the form changes size.
            CADAll.DelayZoomAllTool(10)
            CAD2.DelayZoomAllTool(10)
            CAD3.DelayZoomAllTool(10)

            tabAll.SelectedTabPage = tabAll.TabPages(0)
            txtStyleName.Focus()


        Catch ex As Exception
            ' The procedure name is read by reflection and passed to GeneralError with the
            ' exception.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProc, ex)
        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            ' Resets the cursors on this form and on the main form. Clearing bIsLoading here means
            ' later checkbox changes redraw the patterns.
            bIsLoading = False
        End Try

    End Sub
    Private Sub frmSave_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CADAll.DelayZoomAllTool(10)
        CAD2.DelayZoomAllTool(10)
        CAD3.DelayZoomAllTool(10)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Dim sReportsFilePath As String = ""
        Dim sReportName As String = ""
        Dim bStyleExists As Boolean

        Try
            ' The returned folder path is joined directly to the style name when the summary files
            ' are written below.
            GetReportsFilePath("Summary", sReportsFilePath, sReportName)

            If gbRetailMode Then

                ' Nothing is saved outside retail mode.
                Application.DoEvents()

                udtStyle.DateEntered = Today.ToShortDateString

                'DESCRIPTION:   Validate style name
                If txtStyleName.Text = String.Empty Then
                    sMsg = "Please enter a style name."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    ' Spaces become underscores, so "Summer Dress" is stored as "Summer_Dress".
                    ' That form of the name also names the .docx and .pdf files.
                    udtStyle.StyleName = Replace(txtStyleName.Text, " ", "_")
                End If

                If txtShortDesc.Text <> String.Empty Then
                    udtStyle.ShortDesc = txtShortDesc.Text
                End If


                ' A response of 1 leaves without saving. Any other response continues, and
                ' bStyleExists makes the code update the existing record instead of adding a new
                ' one.
                If CheckForStyleRecord() = True Then
                    bStyleExists = True
                    sMsg = "A style with this name already exists. Do you wish to replace the existing style?"
                    iResponse = CustomBox(sMsg, 2)
                    If iResponse = 1 Then
                        Exit Sub
                    End If
                End If


                Cursor = Cursors.WaitCursor
                'DESCRIPTION:   Save the data related to style images
                udtGlobal.ShowSloper = chkSloper.Checked
                udtGlobal.LastSavedGarmentType = giGarmentType

                'DESCRIPTION:   This function will save the style details to SAV records and saves all patterns to the permanent folder
                Call SavePatterns()

                If bStyleExists = True Then
                    Call UpdateStyleRecord()
                Else
                    Call SaveStyleRecord()
                End If

                'DESCRIPTION:   This procedure saves the technical drawing  of patterns
                If gbRetailMode Then SaveStyleTechDrawings()

                ' The summary is written twice into the reports folder under the style name: once
                ' as an OpenXml .docx and once as a PDF.
                rtfSummary.SaveDocument(sReportsFilePath & udtStyle.StyleName & ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                rtfSummary.ExportToPdf(sReportsFilePath & udtStyle.StyleName & ".pdf")

                ' This form is disposed before the next form is shown.
                Dispose()

                frmSaveNext.Show()

                bStyleSaved = True
            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProc, ex)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.SelectedIndexChanged

        ' Selection changes are ignored during loading, when Load sets the index to -1, and when
        ' the list is empty. Picking an existing style copies its name into the box, so saving
        ' will then ask whether to replace it.
        If bIsLoading = False And lstStyles.ItemCount > 0 Then
            txtStyleName.Text = lstStyles.SelectedItem.ToString
        End If

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick

        ' Goes back to the style creation form chosen by GetFormNameForCreateStyle without saving,
        ' then deletes the temporary files.
        gbSaveStyle = False
        Dispose()

        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()

        KillTempFiles()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick

        ' The prompt appears only when nothing has been saved. A response of 2 or 3 keeps the form
        ' open. Any other response closes the form and returns to the welcome form.
        If bStyleSaved = False Then
            sMsg = "This style has not been saved.  Do you want to save it?"
            iResponse = CustomBox(sMsg, 3)

            If iResponse = 2 Or iResponse = 3 Then
                Exit Sub
            End If
        End If

        gbSaveStyle = False
        Dispose()

        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub

    Private Sub chkSloper_CheckedChanged(sender As Object, e As EventArgs) Handles chkSloper.CheckedChanged

        If Not bIsLoading Then

            udtGlobal.ShowSloper = chkSloper.Checked

            ' Turning the sloper on or off rebuilds the pattern files and redraws them from
            ' scratch. The flip setting is lost in the rebuild, so it is applied again.
            CreatePatternFiles()
            OpenStyle()
            If chkFlip.Checked Then
                FlipVerticalForPrint()
            End If

        End If

    End Sub

    Private Sub chkFlip_CheckedChanged(sender As Object, e As EventArgs) Handles chkFlip.CheckedChanged

        If Not bIsLoading Then
            ' Flip calls FlipVerticalForPrint directly, with no rebuild.
            FlipVerticalForPrint()
        End If

    End Sub

    Private Sub chkSquare_CheckedChanged(sender As Object, e As EventArgs) Handles chkSquare.CheckedChanged

        If Not bIsLoading Then
            ' Checking the box draws the rectangle over the current drawing. Unchecking rebuilds
            ' and redraws the patterns without it, then applies the flip again if it is on.
            If chkSquare.Checked Then
                PrintRectangle()
            Else
                CreatePatternFiles()
                OpenStyle()
                If chkFlip.Checked Then
                    FlipVerticalForPrint()
                End If
            End If

        End If

    End Sub
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        Try
            ' Every tab change zooms all three viewers to fit, then redraws the front and back
            ' viewers.
            CADAll.ZoomAllTool()
            CAD2.ZoomAllTool()
            CAD3.ZoomAllTool()

            CADAll.ZoomAllTool()

            CAD2.RedrawTool()
            CAD3.RedrawTool()

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProc, ex)
        End Try

    End Sub

End Class
#End Region
