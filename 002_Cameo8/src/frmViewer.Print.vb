' Builds the viewer report as a temporary .docx, loads it into a rich edit control made only for
' printing, applies the page style and sends it through PrintableComponentLink1.
Imports System.IO

Partial Public Class frmViewer
    ' Prints the style viewer report (as the Report button builds it); refused in evaluation mode
    Private Sub btnPrint_ItemClick(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Try
            If gbRetailMode Then
                Dim sPrintFile As String = Path.Combine(Path.GetTempPath(), "Viewer.DOCX")
                PrintViewerRTF(sPrintFile)
                ' When PrintViewerRTF leaves no file, nothing is printed and no message is shown.
                ' The same Viewer.DOCX path in the temp folder is used for every print.
                If File.Exists(sPrintFile) Then
                    Dim rtfPrint As New DevExpress.XtraRichEdit.RichEditControl
                    RTFLoadDocument(rtfPrint, sPrintFile)
                    SetRTFPageStyle(rtfPrint)
                    PrintableComponentLink1.Component = rtfPrint
                    PrintRTFDocument(True, PrintableComponentLink1)
                End If
            Else
                CustomBox("This program is running in evaluation mode.  Printing has been disabled.", 1)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Class
