''' <summary>
''' Shows and edits the shared print, text and global settings held in udtPrint, udtText and
''' udtGlobal. Load copies those values into the controls while bIsLoading is set, so the checkbox
''' handlers do not write them straight back. Checkbox and option clicks update udtPrint or
''' udtGlobal as soon as they happen. Font, colour, height and rotation are written only by Save,
''' which converts display units and degrees back to stored values before calling UpdateTDRSettings
''' and UpdateSettings. Done disposes the form and reopens the welcome form inside frmMain.
''' </summary>
Public Class frmSettings
    Dim sMsg As String = Nothing
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' True only while Load runs, so CheckedChanged handlers skip the changes Load makes to the
    ''' controls.
    ''' </summary>
    Dim bIsLoading As Boolean = False

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Set before any control is touched; the Finally block clears it even if loading fails
            ' partway.
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            gsHelpFlag = Me.Name

            ' The lists are filled before their Text is set from the stored values.
            FillFontCombo()
            FillHeightCombo()

            ' LineWidth 0, 1 or 2 checks one of the three width options; any other value leaves
            ' none checked.
            Select Case udtPrint.LineWidth
                Case 0
                    optLineWidth1.Checked = True
                Case 1
                    optLineWidth2.Checked = True
                Case 2
                    optLineWidth3.Checked = True
            End Select

            ' When marks are not printed, both style options are disabled and neither is checked
            ' here.
            If udtPrint.PrintMarks = False Then
                optMarks0.Enabled = False
                optMarks1.Enabled = False
            Else
                Select Case udtPrint.PrintMarkStyle
                    Case Is = 0
                        optMarks0.Checked = True
                    Case Is = 1
                        optMarks1.Checked = True
                End Select
            End If
            udtText.PrintText = True

            Me.chkAllToBlack.Checked = udtPrint.AllToBlack
            Me.chkSuppressPrint.Checked = udtPrint.PrintMarks

            'text
            If udtText.FontName <> "" Then
                Me.cboFont.Text = udtText.FontName
            Else
                udtText.FontName = "Verdana"
                Me.cboFont.Text = "Verdana"
            End If
            ' Height is stored in base units and shown multiplied by dUnits, rounded to RoundUnits
            ' digits, e.g. stored 0.25 with dUnits 2 and RoundUnits 1 shows 0.5.
            If udtText.TextHeight <> 0.0# Then
                Me.cboHeight.Text = (CDbl(udtText.TextHeight * udtGlobal.dUnits)).ToString
                Me.cboHeight.Text = Math.Round(udtText.TextHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Else
                ' A zero height is stored as 0.5 whatever the units, though the text shown depends
                ' on iUnits.
                Select Case udtGlobal.iUnits
                    Case Is = 0
                        Me.cboHeight.Text = ".5"
                    Case Is = 1
                        Me.cboHeight.Text = "1"
                End Select
                udtText.TextHeight = 0.5
            End If
            If udtText.TextColor = System.Drawing.Color.Empty Then
                udtText.TextColor = Color.Black
                Me.cboTEColorEdit.Color = Color.Black
            Else
                Me.cboTEColorEdit.Color = udtText.TextColor
            End If
            ' Stored radians are shown as degrees, e.g. π/2 shows 90.
            Me.txtRotation.Text = Math.Round(udtText.TextAngle * 180 / Math.PI, 2).ToString
            Me.chkShowSuperTips.Checked = udtGlobal.ShowSuperTips

        Catch ex As Exception
            ' Errors are reported under this method's name.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        'save all the global variables
        Dim dHeight As Double
        Dim dAngle As Double
        ' Both fields must parse as numbers, or nothing is saved.
        If Not Double.TryParse(Me.cboHeight.Text, dHeight) OrElse Not Double.TryParse(Me.txtRotation.Text, dAngle) Then
            sMsg = "Please enter a numeric text height and rotation."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If
        udtText.TextColor = Me.cboTEColorEdit.Color
        udtText.FontName = Me.cboFont.Text
        ' Reverses the Load conversion, e.g. typed 0.5 with dUnits 2 stores 0.25.
        udtText.TextHeight = dHeight / udtGlobal.dUnits
        udtText.TextAngle = dAngle * Math.PI / 180
        ' udtText is filled first so both update calls see the new text values.
        UpdateTDRSettings()
        UpdateSettings()
        sMsg = "Settings have been saved."
        iResponse = CustomBox(sMsg, 1)
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        ' This form is disposed before the welcome form is shown in the main MDI parent.
        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub

    Private Sub chkShowSuperTips_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowSuperTips.CheckedChanged
        If bIsLoading = False Then
            udtGlobal.ShowSuperTips = Me.chkShowSuperTips.Checked
        End If
    End Sub

    Private Sub chkAllToBlack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllToBlack.CheckedChanged

        If bIsLoading = False Then
            udtPrint.AllToBlack = Me.chkAllToBlack.Checked
        End If

    End Sub
    ''' <summary>
    ''' Checked means marks are printed. Unchecked sets style -1 and disables both style options.
    ''' </summary>
    Private Sub chkSuppressPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuppressPrint.CheckedChanged
        If bIsLoading = False Then
            udtPrint.PrintMarks = Me.chkSuppressPrint.Checked
            Select Case Me.chkSuppressPrint.Checked
                Case False
                    udtPrint.PrintMarkStyle = -1
                    Me.optMarks0.Enabled = False
                    Me.optMarks1.Enabled = False
                Case True
                    ' The style comes from whichever option is checked. If neither is checked,
                    ' PrintMarkStyle keeps its previous value, which may be -1.
                    If Me.optMarks0.Checked = True Then
                        udtPrint.PrintMarkStyle = 0
                    ElseIf Me.optMarks1.Checked = True Then
                        udtPrint.PrintMarkStyle = 1
                    End If
                    Me.optMarks0.Enabled = True
                    Me.optMarks1.Enabled = True
            End Select
        End If
    End Sub
    Private Sub optLineWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLineWidth1.Click, optLineWidth2.Click, optLineWidth3.Click
        ' Each option's Tag holds its width index (0 to 2) and must convert with CInt.
        Dim LW As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        If bIsLoading = False Then
            udtPrint.LineWidth = LW
        End If
    End Sub
    Private Sub optMarks(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMarks0.Click, optMarks1.Click
        ' Unlike the other handlers, this one is not gated by bIsLoading.
        Dim Marks As Short = CShort(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtPrint.PrintMarkStyle = Marks
    End Sub
    Private Sub FillFontCombo()
        Me.cboFont.Properties.Items.Clear()
        ' Lists the name of every installed font family.
        For Each fly As FontFamily In System.Drawing.FontFamily.Families
            Me.cboFont.Properties.Items.Add(fly.Name)
        Next
    End Sub
    Private Sub FillHeightCombo()
        Dim iHt As Double = 0.0#
        Me.cboHeight.Properties.Items.Clear()
        ' Units 0 gives steps of 0.1 up to about 3.0. Units 1 gives 0.5 to 7.5 in 15 steps. Other
        ' unit values leave the list empty.
        Select Case udtGlobal.iUnits
            Case Is = 0
                iHt = 0.1
                Do
                    Me.cboHeight.Properties.Items.Add(CStr(iHt))
                    iHt += 0.1
                Loop Until iHt > 3.0
            Case Is = 1
                iHt = 0.5
                Do
                    Me.cboHeight.Properties.Items.Add(CStr(iHt))
                    iHt += 0.5
                Loop Until iHt > 7.5
        End Select
    End Sub
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Only this saved toolbar layout file is removed by the reset.
        Dim sToolbarFile As String = gsSystemPath & "\Contents\Toolbars\TDRToolbarLayout.xml"

        Try
            sMsg = "This command will reset the menus and toolbars to factory settings and CANNOT be undone.  Do you wish to continue?"
            iResponse = CustomBox(sMsg, 2)
            ' The file is deleted only when the box returns 2 and the file exists; a missing file
            ' does nothing. Failures are logged without a dialog.
            If iResponse = 2 And IO.File.Exists(sToolbarFile) Then
                Kill(sToolbarFile)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub
End Class
