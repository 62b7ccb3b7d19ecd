' frmHistoric (the historic collections PMB01-PMB04, garment type 14) is only a layout: its Load,
' Resize, toolbar and style list handlers, as frmEDresses has them, with the historic routines:
' LoadPMB0nStylesListBox, LoadHistoricComboBoxes, SetHistoricStyleOptions (which drafts through
' UpdateHistoricStyle).
Partial Public Class frmHistoric
    Private bIsLoading As Boolean = True

    Private Sub frmHistoric_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giComponentFlag = 1
                udtStyle.CollectionName = gsCollection
                udtStyle.IsCollectionStyle = True
                giGarmentType = 14
                Me.Text = "Historic - " & udtStyle.CollectionDescription
                Select Case udtStyle.CollectionName
                    Case "PMB01" : LoadPMB01StylesListBox()
                    Case "PMB02" : LoadPMB02StylesListBox()
                    Case "PMB03" : LoadPMB03StylesListBox()
                    Case "PMB04" : LoadPMB04StylesListBox()
                End Select
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 14
                    ResetCollectionsStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadShellDefaultsRecord()
                    If lstMainStyles.ItemCount > 0 Then udtStyleText.UStyle = CStr(lstMainStyles.GetItemText(0))
                End If
                LoadHistoricComboBoxes()
                LoadCollectionsDrawingSymbols()
                SetHistoricStyleOptions("Style")
            End If
            If Not udtGlobal.ShowSloper Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            Else
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            gbLoadStyle = False
            gbOpenFromDesigner = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmHistoric_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, tbSloper.ItemClick
        GarmentToolbars(e.Item.Tag)
    End Sub

    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.Click
        If bIsLoading Then Exit Sub
        Application.DoEvents()
        gActiveCAD.Visible = False
        udtStyleText.UStyle = lstStyles.Text
        SetHistoricStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

End Class
