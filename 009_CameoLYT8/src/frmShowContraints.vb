' Shows piece constraints in a rich text editor. Loading applies the global skin, enlarges the
' form for Metropolis, gets the layout document path, passes it to PrintPieceConstraints, then
' loads that file into rtfEdit if it exists. Done clears the current user tool and disposes the
' form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Public Class frmShowContraints
    ''' <summary>
    ''' Cleared in the Finally block, so it turns false whether loading succeeds or fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Private Sub frmObjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sDOCPath As String = ""

        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    ' Adjust height and width.
                    Me.Height = Me.Height + 40
                    Me.Width = Me.Width + 25
                Case Else

            End Select

            ' Get the path to the layout.
            GetDOCXPath("Layout", sDOCPath)
            PrintPieceConstraints(sDOCPath)

            If IO.File.Exists(sDOCPath) Then
                RTFLoadDocument(rtfEdit, sDOCPath)
            End If
        Catch ex As Exception
            ' Reports the error under this load handler's own name.
            Dim sErrorName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sErrorName, ex)

        Finally
            ' Done loading.
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        glCurrUserTool = eCurrUserTool.NONE
        Me.Dispose()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
End Class
