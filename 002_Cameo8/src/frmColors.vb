''' <summary>
''' Edits named colour palettes of up to ten colours, each colour slot being a colour picker, a code
''' box and a name box that mirror the shared udtColor record. Choosing a palette in lstPalettes
''' only sets udtColor.Name; Open or a double-click clears all ten slots, calls LoadColorRecord to
''' fill udtColor, then copies the first NumColors slots into the controls. Edits flow back into
''' udtColor through the change handlers and Save, which stores the record as an update or an
''' insert. Done hands the current palette to udtStyle or udtMaterial according to giStylesFormFlag
''' and shows it in picColors and txtColors.
''' </summary>
Public Class frmColors

    Private srcColorEdit As DevExpress.XtraEditors.ColorEdit
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Starts True so control events raised while the form is built are ignored until Load has
    ''' filled the arrays and list.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmColors_Load(ByVal eventsender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        bIsLoading = True

        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' Both loads run while bIsLoading is True, so EditValueChanged and Leave handlers fired by
        ' filling controls do not write into udtColor.
        LoadColorArrays()
        LoadColorsListBox()

        bIsLoading = False

    End Sub

    Private Sub cboColor0_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColor0.EditValueChanged, cboColor1.EditValueChanged, cboColor2.EditValueChanged, cboColor3.EditValueChanged, cboColor4.EditValueChanged, cboColor5.EditValueChanged, cboColor6.EditValueChanged, cboColor7.EditValueChanged, cboColor8.EditValueChanged, cboColor9.EditValueChanged
        If bIsLoading Then Exit Sub

        ' All ten pickers share this handler; each picker's Tag holds its slot number, which
        ' indexes both cboColor and udtColor.Color, so a Tag that is not an integer makes CInt
        ' throw.
        srcColorEdit = sender

        If srcColorEdit IsNot Nothing Then

            udtColor.Color(CInt(srcColorEdit.Tag)) = cboColor(CInt(srcColorEdit.Tag)).Color

        End If

    End Sub

    Private Sub txtNumColors_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColors.Leave
        If bIsLoading Then Exit Sub

        If txtNumColors.Text <> "" Then

            Dim iNumColors As Integer
            ' Text that is not a whole number becomes 0, so "abc" falls into the range check below
            ' just like "0" or "12".
            If Not Integer.TryParse(txtNumColors.Text, iNumColors) Then iNumColors = 0
            udtColor.NumColors = iNumColors

            ' For example "12" gives NumColors 12, fails this test, clears the box and leaves
            ' NumColors at 0.
            If udtColor.NumColors < 1 Or udtColor.NumColors > 10 Then
                sMsg = "Please enter a number between 1 and 10."
                CustomBox(sMsg, 1)
                txtNumColors.Text = ""
                udtColor.NumColors = 0
                Exit Sub
            End If

            ' Only slots 0 to NumColors-1 are enabled here; slots at or above that count keep
            ' whatever state they already had.
            For i As Integer = 0 To udtColor.NumColors - 1
                cboColor(i).Enabled = True
                txtColorCodes(i).Enabled = True
                txtColorNames(i).Enabled = True
            Next i

        End If

    End Sub

    Private Sub btnNew_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick

        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, 2)
        ' A CustomBox of style 2 is taken as confirmed only when it returns 2; any other answer
        ' leaves the palette untouched.
        If iResponse <> 2 Then

            Exit Sub

        Else

            txtName.Text = ""
            txtNumColors.Text = ""

            ' Every one of the ten slots is reset, not just the first NumColors, so leftovers from
            ' a larger palette are cleared too.
            For i As Integer = 0 To 9
                cboColor(i).Enabled = False
                cboColor(i).EditValue = Color.Transparent
                udtColor.Color(i) = Nothing
                txtColorCodes(i).Enabled = False
                txtColorCodes(i).Text = ""
                udtColor.ColorCode(i) = ""
                txtColorNames(i).Enabled = False
                txtColorNames(i).Text = ""
                udtColor.ColorName(i) = ""
            Next i

            udtColor.Name = ""
            udtColor.NumColors = 0

        End If

    End Sub

    Private Sub btnOpen_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick
        ' udtColor.Name is set by selecting an entry in lstPalettes, so Open needs a selection
        ' first.
        If udtColor.Name = "" Then
            sMsg = "Please select the color palette to open."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Clearing all slots before loading stops colours from a previous, longer palette staying
        ' visible beyond the new count.
        For i As Integer = 0 To 9
            cboColor(i).Enabled = False
            cboColor(i).EditValue = Color.Transparent
            udtColor.Color(i) = Nothing
            txtColorCodes(i).Enabled = False
            txtColorCodes(i).Text = ""
            udtColor.ColorCode(i) = ""
            txtColorNames(i).Enabled = False
            txtColorNames(i).Text = ""
            udtColor.ColorName(i) = ""
        Next i

        LoadColorRecord()

        txtName.Text = udtColor.Name
        txtNumColors.Text = udtColor.NumColors.ToString

        For i As Integer = 0 To udtColor.NumColors - 1
            ' Setting Color here raises EditValueChanged, which writes the same value back into
            ' udtColor.Color because bIsLoading is False.
            cboColor(i).Color = udtColor.Color(i)
            cboColor(i).Enabled = True
            txtColorCodes(i).Text = udtColor.ColorCode(i)
            txtColorCodes(i).Enabled = True
            txtColorNames(i).Text = udtColor.ColorName(i)
            txtColorNames(i).Enabled = True
        Next i

    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick

        If txtName.Text = "" Then
            sMsg = "Please enter a name for the color palette."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If txtNumColors.Text = "" Then
            sMsg = "Please enter the number of colors for the palette."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' The loops use udtColor.NumColors from txtNumColors_Leave, not the text box, and picked
        ' colours already reached udtColor through the change handler.
        For i As Integer = 0 To udtColor.NumColors - 1
            If cboColor(i).Color = Color.Transparent Then
                sMsg = "Please select the colors for the palette."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
        Next i

        For i As Integer = 0 To udtColor.NumColors - 1
            If txtColorCodes(i).Text = "" Then
                sMsg = "Please enter the color code for each color."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                ' Codes are copied into udtColor as each passes, so a blank code further on exits
                ' after earlier codes were already stored.
                udtColor.ColorCode(i) = txtColorCodes(i).Text
            End If
        Next i

        For i As Integer = 0 To udtColor.NumColors - 1
            If txtColorNames(i).Text = "" Then
                sMsg = "Please enter the color name for each color."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                udtColor.ColorName(i) = txtColorNames(i).Text
            End If
        Next i

        ' Name is set before CheckForColorName so the check and the following update or insert use
        ' the name now in the text box.
        udtColor.Name = txtName.Text

        If CheckForColorName() Then

            UpdateColorRecord()

        Else

            SaveColorRecord()

        End If

    End Sub

    Private Sub btnDelete_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick
        ' With no palette selected or loaded the command returns without a message.
        If udtColor.Name = "" Then Exit Sub

        sMsg = "This command cannot be undone. Delete color palette " & udtColor.Name & "?"
        iResponse = CustomBox(sMsg, 2)
        If iResponse <> 2 Then
            Exit Sub
        End If

        DeleteColorPalette()

    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()

    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick

        Dim sColors As String = ""

        ' The form is disposed first; the picColors and txtColors writes below still run
        ' afterwards in this handler.
        Me.Dispose()

        For i As Integer = 0 To 9
            ' All ten previews are reset to white, so flags other than 0 and 2 leave every preview
            ' white.
            picColors(i).BackColor = Color.White
        Next i

        Select Case giStylesFormFlag

            Case 0

                If udtColor.Name <> "" Then udtStyle.ColorPaletteName = udtColor.Name

                If udtColor.NumColors > 0 Then
                    For i As Integer = 0 To udtColor.NumColors - 1
                        picColors(i).BackColor = udtColor.Color(i)
                        ' Each colour adds code, a hyphen, name and a semicolon: codes "A1","B2"
                        ' with names "Red","Blue" give "A1-Red;B2-Blue;".
                        sColors = sColors & udtColor.ColorCode(i) & "-" & udtColor.ColorName(i) & ";"
                    Next i

                    txtColors.Text = sColors

                End If

            Case 2

                If udtColor.Name <> "" Then udtMaterial.ColorName = udtColor.Name

                If udtColor.NumColors > 0 Then
                    For i As Integer = 0 To udtColor.NumColors - 1
                        picColors(i).BackColor = udtColor.Color(i)
                        sColors = sColors & udtColor.ColorCode(i) & "-" & udtColor.ColorName(i) & ";"
                    Next i

                    txtColors.Text = sColors

                End If

        End Select

    End Sub

    Private Sub lstPalettes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPalettes.DoubleClick

        ' Same load sequence as Open but without the empty-name check; the text of the clicked
        ' entry becomes the palette name.
        udtColor.Name = lstPalettes.Text

        For i As Integer = 0 To 9
            cboColor(i).Enabled = False
            cboColor(i).EditValue = Color.Transparent
            udtColor.Color(i) = Nothing
            txtColorCodes(i).Enabled = False
            txtColorCodes(i).Text = ""
            udtColor.ColorCode(i) = ""
            txtColorNames(i).Enabled = False
            txtColorNames(i).Text = ""
            udtColor.ColorName(i) = ""
        Next i

        LoadColorRecord()

        txtName.Text = udtColor.Name
        txtNumColors.Text = udtColor.NumColors.ToString

        For i As Integer = 0 To udtColor.NumColors - 1
            cboColor(i).Color = udtColor.Color(i)
            cboColor(i).Enabled = True
            txtColorCodes(i).Text = udtColor.ColorCode(i)
            txtColorCodes(i).Enabled = True
            txtColorNames(i).Text = udtColor.ColorName(i)
            txtColorNames(i).Enabled = True
        Next i

    End Sub

    Private Sub lstPalettes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPalettes.SelectedIndexChanged

        ' Only records the choice; nothing is loaded until Open or a double-click.
        udtColor.Name = lstPalettes.Text

    End Sub

    Private Sub btnCancel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        ' Closes without copying the palette back to udtStyle, udtMaterial or the previews.
        Me.Dispose()
    End Sub
End Class
