Imports System.IO

''' <summary>
''' Line for Line's part of 005's save screen (008 links only its layout): the designed style's
''' front (CAD2) and back (CAD3) drawings are saved as &lt;name&gt;_FRONT.tdr and &lt;name&gt;_BACK.tdr in the
''' body's TechDrawings folder, then frmSaveNext offers print, home, exit or the editor.
''' </summary>
Partial Class frmSave

    Private Sub frmSaveLFL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadSaveArrays()
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
            DrawDesignedStyle()
            txtStyleName.Text = gsSaveFileName
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSaveLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            If Trim(txtStyleName.Text) = "" Then
                CustomBox("Please enter a name for the style.", CustomBoxStyle.ButtonsOK)
                Exit Sub
            End If
            gsSaveFileName = Trim(txtStyleName.Text)
            Dim sFolder As String = DesignedStyleFolder()
            If Not Directory.Exists(sFolder) Then Directory.CreateDirectory(sFolder)
            CAD2.SaveLAS(sFolder & gsSaveFileName & "_FRONT.tdr")
            CAD3.SaveLAS(sFolder & gsSaveFileName & "_BACK.tdr")
            udtFilePaths.LastCADSavePath = sFolder
            frmSaveNext.ShowDialog()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBackLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBack.ItemClick
        ' Save unloaded the designer, so it opens again for the same body.
        gsFormFlag = DesignerFormFlag()
        ShowForm()
        Dispose()
    End Sub

    Private Sub btnCancelLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        gsFormFlag = "frmWelcome"
        ShowForm()
        Dispose()
    End Sub

    Private Sub btnHelpLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

End Class
