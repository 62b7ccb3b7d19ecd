' Handles three kinds of event: a confirmed clearing of the style schedule, replacing this form
' with the viewer, and rebuilding the style document each time the fourth tab opens.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports System.IO
Imports DevExpress.XtraRichEdit

Partial Public Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnClearSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSchedule.Click
        sMsg = "This command CANNOT be undone.  Clear style schedule?"
        iResponse = CustomBox(sMsg, 2)
        ' Clearing runs only when the dialog returns 2.
        If iResponse = 2 Then ClearStyleSchedule()
    End Sub

    Private Sub btnOverview_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverview.ItemClick
        Me.Dispose()
        ' This form is disposed before the viewer opens as a child of frmMain.
        frmViewer.MdiParent = frmMain
        frmViewer.Show()
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        If e.Page Is tabAll.TabPages(3) Then

            GetDOCXPath("Style", sFileName)
            ' Removing the old file first means the later existence check passes only if
            ' PrintStyleRecordRTF writes a new one.
            If File.Exists(sFileName) Then Kill(sFileName)

            PrintStyleRecordRTF(sFileName)

            If File.Exists(sFileName) Then

                RTFLoadDocument(rtfEdit, sFileName)
                SetRTFPageStyle(rtfEdit)
                RTFAddPaginationFooter(rtfEdit, udtStyle.StyleNum, True)

            End If

        End If

    End Sub

End Class
