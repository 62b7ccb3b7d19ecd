' Lets the user type, paste or import text and place it in the active CAD drawing, or edit an
' existing text entity when the current tool is 1048. Load positions the form, fills the font and
' height lists, optionally reads the existing entity into the shared udtText settings, then copies
' udtText into the controls and the rich-edit preview. Font, height, color and justification
' handlers keep udtText and the preview in step. bIsLoading stays True until Load finishes, so the
' font and height handlers ignore values set during load. Apply pushes udtText to the CAD, adds
' the text at gdpP0, erases the old entity when editing, saves the form position and disposes the
' form.
Option Strict Off
Option Explicit On

Imports System.Drawing.Text
Imports System.Windows.Forms.Cursors
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit.Services
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraRichEdit.Import.OpenXml
Imports DevExpress.XtraTab
Imports DevExpress.Utils.Svg

Public Class frmTextEditor
    ''' <summary>
    ''' udtText.Justify holds one of these three letter codes, and SetTextProperties and
    ''' SetTEChangeProperties compare against them.
    ''' </summary>
    Private ReadOnly iAlignRight As Int16 = 82 'R
    Private ReadOnly iAlignCenter As Int16 = 67 'C
    Private ReadOnly iAlignLeft As Int16 = 76 'L
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' After load this holds the alignment index 0, 1 or 2 that SetTextAlignment takes, but after a
    ''' justify button click it holds one of the letter codes above.
    ''' </summary>
    Private iJustify As Int16 = 0
    Private srcChkEdit As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Multiplier from drawing-unit text height to preview font size; for example, a height of 0.5
    ''' gives an 18 pt preview font.
    ''' </summary>
    Private iPointSize As Integer = 36
    Private sText As String

#Region "Form Events"
    Private Sub frmText_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dEScale As Double = 1.0#

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.TopMost = True

            ' A saved point with both coordinates at or below zero, or an X within 200 of the
            ' display's right edge, falls back to a fixed position of 500,500.
            If udtFormSettings.formTextPt.X <= 0 And udtFormSettings.formTextPt.Y <= 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            ElseIf udtFormSettings.formTextPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                Me.Location = udtFormSettings.formTextPt
            End If

            FillFontCombo()
            FillHeightCombo()

            ' Tool 1048 edits an existing entity, so its properties are read into udtText before
            ' SetTextProperties copies udtText into the controls.
            If glCurrUserTool = 1048 Then
                SetTEChangeProperties()
            End If

            ' SetTextProperties must run first because it defaults an empty font name and a zero
            ' height, which the preview font built in SetRTFEditProperties depends on.
            SetTextProperties()
            SetRTFEditProperties()
        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub
#End Region

#Region "  Private Subs And Functions "
    Private Sub SetRTFEditProperties()
        rtfEdit.ActiveViewType = RichEditViewType.Simple
        rtfEdit.Margin = New Padding(5)
        rtfEdit.Padding = New Padding(5)
        ' The preview font size comes from the drawing-unit height, not the display-unit value in
        ' cboHeight.
        rtfEdit.Appearance.Text.Font = New System.Drawing.Font(udtText.FontName, CSng(udtText.TextHeight * iPointSize))
        rtfEdit.Appearance.Text.Options.UseFont = True
        rtfEdit.Appearance.Text.ForeColor = udtText.TextColor
        rtfEdit.ActiveView.ZoomFactor = 0.85
    End Sub

    Private Sub SetTextProperties()
        Dim dTemp As Double
        Dim dAngle As Double

        If udtText.FontName = String.Empty Then
            udtText.FontName = "Verdana"
        End If

        cboFont.Text = udtText.FontName

        ' Converts the drawing height to display units; for example, with dUnits 25.4 and
        ' RoundUnits 2, a height of 0.25 shows as 6.35.
        If Not (udtText.TextHeight = 0.0#) Then
            dTemp = Math.Round(udtText.TextHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)
        Else
            Select Case udtGlobal.iUnits
                Case 1
                    cboHeight.Text = "1"
                Case Else
                    cboHeight.Text = ".5"
            End Select
            ' A zero height falls back to 0.5 in drawing units, and the combo also shows 0.5 after
            ' the assignment below.
            udtText.TextHeight = 0.5
            dTemp = 0.5
        End If

        cboHeight.Text = dTemp.ToString

        ' The angle is stored in radians and shown in degrees, rounded to two places.
        dAngle = Math.Round(gActiveCAD.ToDegrees(udtText.TextAngle), 2)
        txtRotation.Text = dAngle.ToString

        If udtText.TextColor = Color.Empty Then udtText.TextColor = Color.Black
        cboColorEdit.Color = udtText.TextColor

        ' Any code other than the right or center code, including zero, selects left.
        Select Case udtText.Justify
            Case iAlignRight
                iJustify = 1
                optJustify1.Checked = True
            Case iAlignCenter
                iJustify = 2
                optJustify2.Checked = True
            Case Else
                iJustify = 0
                optJustify0.Checked = True
        End Select
    End Sub

    Private Sub SetTEChangeProperties()
        Dim lR As Long = 0
        Dim lG As Long = 0
        Dim lB As Long = 0

        udtText.FontName = gActiveCAD.GetTextFont(glEHandle0)
        udtText.TextAngle = gActiveCAD.GetTextAngle(glEHandle0)
        udtText.TextHeight = gActiveCAD.GetTextHeight(glEHandle0)
        udtText.Justify = gActiveCAD.GetTextJustification(glEHandle0)

        ' GetColorRGB fills the three Long values by reference, and they are then combined into an
        ' opaque color.
        gActiveCAD.GetColorRGB(glEHandle0, lR, lG, lB)

        udtText.TextColor = System.Drawing.Color.FromArgb(lR, lG, lB)
        sText = gActiveCAD.GetTextString(glEHandle0)

        Select Case udtText.Justify
            Case iAlignRight
                iJustify = 1
                optJustify1.Checked = True
            Case iAlignCenter
                iJustify = 2
                optJustify2.Checked = True
            Case Else
                iJustify = 0
                optJustify0.Checked = True
        End Select

        rtfEdit.Text = sText

        ' Alignment is applied only to a non-empty document, because SetTextAlignment selects and
        ' reformats all of its text.
        If rtfEdit.Text <> String.Empty Then
            SetTextAlignment(iJustify)
        End If
    End Sub

    ''' <summary>
    ''' Unit mode 1 lists 0.5 to 7.5 in steps of 0.5, which is 15 items. Every other mode steps by
    ''' 0.1 from 0.1 toward 3. The loop variable is a Double, inferred from the start value.
    ''' </summary>
    Private Sub FillHeightCombo()

        cboHeight.Properties.Items.Clear()

        Select Case udtGlobal.iUnits
            Case 1
                For d = 0.5 To 7.5 Step 0.5
                    cboHeight.Properties.Items.Add(d)
                Next d
            Case Else
                For d = 0.1 To 3 Step 0.1
                    cboHeight.Properties.Items.Add(d)
                Next d
        End Select
    End Sub

    Private Sub FillFontCombo()
        Dim ffFound As System.Drawing.FontFamily

        cboFont.Properties.Items.Clear()

        ' Lists the name of every font family that System.Drawing reports as installed.
        For Each ffFound In System.Drawing.FontFamily.Families()
            cboFont.Properties.Items.Add(ffFound.Name)
        Next ffFound

    End Sub

    Private Sub chkDefault_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDefault.CheckedChanged
        Try

            ' Only checking the box saves the defaults; unchecking it changes nothing. The height
            ' is divided by dUnits to undo the display conversion, and non-numeric height or
            ' rotation text throws into GeneralError.
            If chkDefault.Checked Then
                udtText.TextColor = cboColorEdit.Color
                udtText.FontName = cboFont.Text
                udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits
                udtText.TextAngle = gActiveCAD.ToRadians(CDbl(txtRotation.Text))

                UpdateTDRSettings()
            End If

        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    Private Sub cboHeight_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHeight.SelectedIndexChanged
        Try

            ' Rebuilds the preview font from the new height and resets the zoom to 0.85.
            If Not bIsLoading Then
                udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits
                rtfEdit.Appearance.Text.Font = New System.Drawing.Font(udtText.FontName, CSng(udtText.TextHeight * iPointSize))
                rtfEdit.ActiveView.ZoomFactor = 0.85
            End If

        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    Private Sub cboFont_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFont.SelectedIndexChanged
        Try

            If Not bIsLoading Then
                ' The name is trimmed before it is stored, and the preview font is rebuilt with
                ' the current height.
                udtText.FontName = Trim(cboFont.Text)
                rtfEdit.Appearance.Text.Font = New System.Drawing.Font(udtText.FontName, CSng(udtText.TextHeight * iPointSize))
                rtfEdit.ActiveView.ZoomFactor = 0.85
            End If

        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnApply.ItemClick
        Try
            Dim sTemp As String

            ' Empty text shows an error and leaves the form open without touching the drawing.
            If rtfEdit.Text = String.Empty Then
                Dim sMsg As String = "Please enter the text to place."
                CustomBox(sMsg, CustomBoxStyle.csError)
                Exit Sub
            End If

            ' NewTextProperties sets the font, height, angle, color, layer and justification with
            ' handle -1 before AddTextBP places the trimmed text at gdpP0.
            Hide()
            NewTextProperties()
            sTemp = Trim(rtfEdit.Text)
            AddTextBP(gdpP0, sTemp)

            ' When editing, the original entity is erased only after its replacement has been
            ' added.
            If glCurrUserTool = 1048 Then
                gActiveCAD.SetErased(glEHandle0, True) 'erase the text
            End If


            'Global was already updated by the 'new text properties' sub, so just need 
            'to update the objects themselves
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLayer(-1, Obj.Layer)

            gActiveCAD.RedrawTool()
            ' The position is saved before Dispose so the next load can restore it; AbortTool and
            ' the tool reset follow.
            udtFormSettings.formTextPt = Location
            UpdateSettings()

            Dispose()
            gActiveCAD.AbortTool()
            glCurrUserTool = 0
        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.ItemClick
        ' Nothing is placed, but the tool is aborted, both tool globals are cleared and the form
        ' position is still saved.
        gActiveCAD.AbortTool()
        glToolID = 0
        glCurrUserTool = 0

        udtFormSettings.formTextPt = Location
        UpdateSettings()

        Dispose()
    End Sub

    Private Sub btnPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPaste.ItemClick
        ' Replaces the whole document with the clipboard's plain text instead of inserting it at
        ' the caret.
        rtfEdit.Text = System.Windows.Forms.Clipboard.GetText
    End Sub

    Private Sub btnImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnImport.ItemClick
        Try
            CD1.InitialDirectory = My.Application.Info.DirectoryPath
            CD1.Title = "Open Document"
            CD1.FileName = String.Empty
            CD1.DefaultExt = ".txt"
            CD1.CheckFileExists = False
            CD1.CheckPathExists = False
            CD1.Filter = "Text Document (*.txt)|*.txt|Rich Text (*.rtf)|*.rtf"
            CD1.ShowDialog()

            ' Cancelling the dialog leaves FileName empty, since it was cleared above, so nothing
            ' is loaded.
            If Len(CD1.FileName) = 0 Then Exit Sub

            Dim sFile As String = CD1.FileName
            rtfEdit.LoadDocument(sFile)

            ' Reapplies the view type, font, color and zoom after LoadDocument.
            SetRTFEditProperties()
        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub
    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub
#End Region

    Private Sub cboColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles cboColorEdit.EditValueChanged
        udtText.TextColor = cboColorEdit.Color
        rtfEdit.Appearance.Text.ForeColor = udtText.TextColor
    End Sub

    ''' <summary>
    ''' Handles Click, so Checked is set explicitly. Tag 1 maps to right, Tag 2 to center and any
    ''' other Tag to left. udtText.Justify gets the letter code, while SetTextAlignment gets the Tag
    ''' index.
    ''' </summary>
    Private Sub JustifyButtons_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles optJustify1.Click, optJustify0.Click, optJustify2.Click
        Try
            srcChkEdit = CType(eventSender, DevExpress.XtraEditors.CheckEdit)

            If srcChkEdit Is Nothing = False Then
                Select Case CInt(srcChkEdit.Tag)
                    Case 1
                        iJustify = iAlignRight
                        optJustify1.Checked = True
                    Case 2
                        iJustify = iAlignCenter
                        optJustify2.Checked = True
                    Case Else
                        iJustify = iAlignLeft
                        optJustify0.Checked = True
                End Select
            End If

            udtText.Justify = iJustify

            If rtfEdit.Text <> String.Empty Then
                SetTextAlignment(CInt(srcChkEdit.Tag))
            End If

        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the whole document and changes paragraph alignment between the paired Begin and End
    ''' update calls, which are closed in reverse order of opening. Index 1 is right, 2 is center
    ''' and anything else is left. The selection is cleared afterwards.
    ''' </summary>
    Private Sub SetTextAlignment(ByVal iAlignment As Integer)
        rtfEdit.Document.SelectAll()

        Dim range As DocumentRange = rtfEdit.Document.Selection
        Dim doc As SubDocument = range.BeginUpdateDocument()
        'Retrieve the properties of the selected text.
        Dim properties As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        'Manage the selected text properties.

        Select Case iAlignment
            Case 1
                properties.Alignment = ParagraphAlignment.Right
            Case 2
                properties.Alignment = ParagraphAlignment.Center
            Case Else
                properties.Alignment = ParagraphAlignment.Left
        End Select

        doc.EndUpdateParagraphs(properties)
        range.EndUpdateDocument(doc)

        rtfEdit.DeselectAll()
    End Sub

    ''' <summary>
    ''' Reads the color, height and rotation back from the controls, converting display units to
    ''' drawing units and degrees to radians. The font name and justification are already in udtText
    ''' from the handlers. The layer is fixed at 15.
    ''' </summary>
    Private Sub NewTextProperties()
        Try
            udtText.TextColor = cboColorEdit.Color
            udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits


            Dim dAngle As Double = gActiveCAD.ToRadians(CDbl(txtRotation.Text))
            udtText.TextAngle = dAngle

            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            gActiveCAD.SetTextAngle(-1, udtText.TextAngle)
            gActiveCAD.SetColor(-1, udtText.TextColor)
            gActiveCAD.SetLayer(-1, 15)
            gActiveCAD.SetTextJustification(-1, udtText.Justify)

        Catch ex As Exception
            Dim S As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        Dim iInc As Integer = 5
        ' The zoom is rounded to a whole percent before stepping; for example, 0.85 becomes 85,
        ' then 90, then 0.90.
        Dim iZoomFactor As Integer = CInt(rtfEdit.ActiveView.ZoomFactor * 100)
        rtfEdit.ActiveView.ZoomFactor = CSng(iZoomFactor + iInc) / 100
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        Dim iInc As Integer = 5
        ' Steps down by 5 percent using the same rounding; the code sets no lower bound.
        Dim iZoomFactor As Integer = CInt(rtfEdit.ActiveView.ZoomFactor * 100)
        rtfEdit.ActiveView.ZoomFactor = CSng(iZoomFactor - iInc) / 100
    End Sub
End Class
