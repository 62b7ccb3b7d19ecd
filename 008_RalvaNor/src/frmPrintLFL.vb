Imports System.IO

''' <summary>
''' Line for Line's part of 005's print screen (008 links only its layout): the designed style's
''' front (CAD2) and back (CAD3) drawings, printed through CADAll by PrintStyle; Back returns to
''' the designer, Done to the home screen.
''' </summary>
Partial Class frmPrint

    Private Sub frmPrintLFL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadFormPrintArrays()
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
            DrawDesignedStyle()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnPrintPatterns_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintPatterns.ItemClick
        Try
            ' PrintStyle prints, then deletes, Contents\TempPrint.pat: the front and back together.
            Dim sPatFile As String = gsSystemPath & "\Contents\" & "TempPrint.pat"
            CADAll.ClearDrawing()
            Dim sFront As String = gsSystemPath & "\Contents\TempPrintFront.pat"
            Dim sBack As String = gsSystemPath & "\Contents\TempPrintBack.pat"
            CAD2.SaveLAS(sFront)
            CAD3.SaveLAS(sBack)
            CADAll.LoadLAS(sFront)
            CADAll.MergeDXFWithPoint(sBack, 0, 0)
            CADAll.SaveLAS(sPatFile)
            Kill(sFront)
            Kill(sBack)
            PrintStyle()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBackLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBack.ItemClick
        ' The designer was only hidden (HideForm), so it is shown again as it was.
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()
        Dispose()
    End Sub

    Private Sub btnDoneLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        UnloadPrevFormLoaded()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Dispose()
    End Sub

    Private Sub btnHelpLFL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

End Class
