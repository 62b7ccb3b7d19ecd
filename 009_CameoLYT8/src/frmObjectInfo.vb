' On load, the form applies the global skin, obtains the "Layout" document path, generates object
' info into that path and shows the file in the rich editor; Done clears the current tool and
' disposes the form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

Public Class frmObjectInfo

    Private bIsLoading As Boolean = True
    Private sSymName As String = ""

    Private Sub frmObjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sPath As String = ""

        Try

            Call LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Call GetDOCXPath("Layout", sPath)

            Call GenerateObjectInfo(sPath)

            ' When no file exists at the path, loading is skipped and the editor stays empty.
            If System.IO.File.Exists(sPath) Then
                Call RTFLoadDocument(rtfEdit, sPath)
            End If
        Catch ex As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Clearing the flag in Finally makes it end false even when a load step throws.
            bIsLoading = False
        End Try

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        glCurrUserTool = 0

        Dispose()

    End Sub
End Class
