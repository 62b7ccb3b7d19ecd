''' <summary>
''' Edits a spec template (frmSpecTemplateSetup opens it): one description per line, started from
''' the templates chosen there (or the template itself when editing). Save writes the template's
''' table in CameoSpecTemplates; Done returns to the template set-up screen.
''' </summary>
Public Class frmSpecTemplate
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtDescriptions As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnDone As Button

    Public Sub New()
        Text = "Spec Template"
        ClientSize = New Size(480, 460)
        txtDescriptions = New TextBox With {.Location = New Point(12, 12), .Size = New Size(456, 390), .Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
        btnSave = New Button With {.Text = "Save", .Location = New Point(272, 415), .Width = 95}
        btnDone = New Button With {.Text = "Done", .Location = New Point(373, 415), .Width = 95}
        Controls.AddRange({txtDescriptions, btnSave, btnDone})
    End Sub

    Private Sub frmSpecTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            Text = "Spec Template - " & udtSpecTemplate.Name
            ' Editing a template with no source templates chosen makes the template itself the
            ' only source, so its own descriptions are loaded. A new template with none chosen
            ' opens blank.
            If udtSpecTemplate.EditFlag And udtSpecTemplate.Count = 0 Then
                udtSpecTemplate.Count = 1
                udtSpecTemplate.Templates = {udtSpecTemplate.Name}
            End If
            If udtSpecTemplate.Count > 0 Then
                LoadSpecTemplateDescriptionArray()
                ' Only the first SpecDescCount entries are used; Nothing entries become empty
                ' lines, and each line is trimmed.
                txtDescriptions.Lines = udtSpecTemplate.SpecDesc.Take(udtSpecTemplate.SpecDescCount).Select(Function(s) If(s, "").Trim()).ToArray()
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>The non-blank lines as the template's descriptions.</summary>
    Friend Shared Sub SetDescriptions(lines() As String)
        ' Lines are trimmed and blank ones dropped, so " Collar ", "", "Cuff" gives Collar and
        ' Cuff with a count of 2.
        Dim desc() As String = lines.Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToArray()
        udtSpecTemplate.SpecDescCount = desc.Length
        ' ReDim with the count as the upper bound leaves one more slot than there are
        ' descriptions. That last slot stays Nothing, and SpecDescCount marks the end.
        ReDim udtSpecTemplate.SpecDesc(desc.Length)
        desc.CopyTo(udtSpecTemplate.SpecDesc, 0)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SetDescriptions(txtDescriptions.Lines)
            ' An existing template is replaced by deleting and then recreating it. A new one is
            ' added to the master table and EditFlag is set, so a second Save replaces it instead
            ' of adding it again.
            If udtSpecTemplate.EditFlag Then
                DeleteSpecTemplate()
                CreateNewSpecTemplate()
            Else
                AddNewSpecTemplateToMasterTable()
                udtSpecTemplate.EditFlag = True
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Me.Dispose()
        frmSpecTemplateSetup.MdiParent = frmMain
        frmSpecTemplateSetup.Show()
    End Sub

End Class
