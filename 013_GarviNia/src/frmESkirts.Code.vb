' frmESkirts (Deco Skirts, collection PMB06) holds only its layout: its Load, Resize, toolbar and style
' list handlers, as frmEDresses has them for PMB05/PMB07. The deco skirt styles are lower styles (LStyle,
' as GetPMB06Drawing and DrawPMB06 read them); the style name follows UStyle, so both take the pick.
Partial Public Class frmESkirts
    Private bIsLoading As Boolean = True

    Private Sub frmESkirts_Load(sender As Object, e As EventArgs) Handles Me.Load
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
                Me.Text = "Deco Skirts"
                giGarmentType = 18
                LoadPMB06StylesListBox()
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 18
                    ResetCollectionsStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadShellDefaultsRecord()
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.LStyle = CStr(lstMainStyles.GetItemText(0))
                        udtStyleText.UStyle = udtStyleText.LStyle
                    End If
                End If
                LoadSkirtComboBoxes()
                LoadCollectionsDrawingSymbols()
                SetCollectionStyleOptions("Style")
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

    Private Sub frmESkirts_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, tbSloper.ItemClick
        GarmentToolbars(e.Item.Tag)
    End Sub

    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.Click
        If bIsLoading Then Exit Sub
        Application.DoEvents()
        gActiveCAD.Visible = False
        udtStyleText.LStyle = lstStyles.Text
        udtStyleText.UStyle = udtStyleText.LStyle
        SetCollectionStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

End Class
