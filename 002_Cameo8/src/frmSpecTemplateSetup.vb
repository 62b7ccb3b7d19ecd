Public Class frmSpecTemplateSetup
    Dim bIsLoading As Boolean
    Dim sMsg As String
    Dim iResponse As Integer


    Private Sub frmTemplateSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Keeps SelectedIndexChanged from copying an item into the name box while the list is
            ' filled and cleared.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadTemplateSetupControlArrays()
            LoadSpecTemplatesListBox()
            ' Don't select existing project name on start
            lstTemplates.SelectedIndex = -1
            ' Initialize spec template structure
            udtSpecTemplate.Count = 0
            ' Starts with Count 0 and one empty slot; Next resizes this only when templates are
            ' selected.
            ReDim udtSpecTemplate.Templates(0)

        Catch ex As System.Exception
            Dim sCurrentProcedureName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sCurrentProcedureName, ex)
        Finally
            ' Cleared in Finally so the list handler works again even if loading failed.
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.ItemClick
        ' The form is disposed rather than hidden, so the next visit runs Load again and resets
        ' udtSpecTemplate.
        Me.Dispose()
        frmSpecSetup.MdiParent = frmMain
        frmSpecSetup.Show()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        ' Delete spec template
        udtSpecTemplate.Name = txtTemplateName.Text

        ' If no name is entered, show error message and exit
        If udtSpecTemplate.Name = "" Then
            sMsg = "Please select a template to delete."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Give user opportunity to cancel
        sMsg = "This command cannot be undone.  Press YES to delete the template.  " & _
               "Press NO to cancel deletion."
        iResponse = CustomBox(sMsg, 2)

        ' CustomBox returns 2 for YES and 1 for NO; only YES deletes anything.
        Select Case iResponse
            Case 2
                DeleteSpecTemplateInMasterTable()
                DeleteSpecTemplate()
                ' The list is reloaded after both deletes so the removed name no longer appears.
                LoadSpecTemplatesListBox()
                udtSpecTemplate.Name = ""
        End Select
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.ItemClick
        Dim i As Integer

        ' EditFlag is reset on every Next so an earlier edit choice does not carry over.
        Try
            ' Initialize tested variables
            udtSpecTemplate.EditFlag = False
            ' Test to see if a name is entered
            If txtTemplateName.Text = "" Then
                sMsg = "Please enter a template name."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' Test if name is correctly formatted (i.e. letters and underscores and letter as first character)
            If CheckForInvalidTableName(txtTemplateName.Text) Then
                sMsg = "Template names can contain only letters, numbers, and underscores " & _
                       "and must start with a letter."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If CheckFirstLetterInTableName(txtTemplateName.Text) Then
                sMsg = "Template names can contain only letters, numbers, and underscores " & _
                       "and must start with a letter."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Check if name already exists
            udtSpecTemplate.Name = txtTemplateName.Text
            If CheckForSpecTemplateName() Then
                sMsg = "Template " & udtSpecTemplate.Name & " already exists.  Edit existing template?"
                iResponse = CustomBox(sMsg, 2)

                If iResponse = 2 Then
                    udtSpecTemplate.EditFlag = True
                Else
                    Exit Sub
                End If
            End If

            ' When editing an existing template with nothing selected, no blank-form prompt is
            ' shown and Templates keeps the single slot set on Load.
            udtSpecTemplate.Count = lstTemplates.SelectedItems.Count
            ' If no template selected then ask if blank template is wanted
            If udtSpecTemplate.Count = 0 And Not udtSpecTemplate.EditFlag Then
                sMsg = "Open a blank template form?"
                iResponse = CustomBox(sMsg, 2)

                If iResponse = 1 Then
                    Exit Sub
                End If
            ElseIf udtSpecTemplate.Count > 0 Then
                ' Else list all templates to include into new template
                ReDim udtSpecTemplate.Templates(udtSpecTemplate.Count)
                ' ReDim with Count gives Count + 1 slots, for example 3 selected gives indices 0
                ' to 3, but only 0 to Count - 1 are filled.
                For i = 0 To udtSpecTemplate.Count - 1
                    udtSpecTemplate.Templates(i) = lstTemplates.SelectedItems(i).ToString
                Next i
            End If

            ' Else open Spec Template form
            Me.Dispose()
            frmSpecTemplate.MdiParent = frmMain
            frmSpecTemplate.Show()

        Catch ex As System.Exception
            Dim sCurrentProcedureName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sCurrentProcedureName, ex)
        End Try
    End Sub

    Private Sub lstTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTemplates.SelectedIndexChanged

        ' If the form is loading then exit sub
        If bIsLoading Then
            Exit Sub
        End If

        ' Text is empty when no item is selected, so SelectedItem is only read when an item is
        ' selected.
        If Not lstTemplates.Text = "" Then
            ' if they clicked on a valid item
            txtTemplateName.Text = lstTemplates.SelectedItem.ToString
        End If
    End Sub


End Class
