Imports System.Data.SqlServerCe
Imports System.Reflection
Imports DevExpress.XtraBars.Ribbon

''' <summary>
''' The style designer wizard shared by frmWDesigner, frmMDesigner and frmCDesigner: pick a
''' garment, a style in galleryStyle, then answer one design step after another in galleryOptions1
''' (the next step comes from the body's navigation module); the front (CAD2) and back (CAD3)
''' drawings follow each choice. Home, Save, Print and Help go through GarmentToolbars.
''' </summary>
Friend Class frmDesigner

    Private bIsLoading As Boolean

    ''' <summary>0 women, 1 men, 2 children (the welcome screen's body buttons).</summary>
    Protected Overridable ReadOnly Property DesignerBodyType As Integer
        Get
            Return BodyTypes.Women
        End Get
    End Property

    ''' <summary>Garment numbers this body's designer offers (GetXGarmentTypeForDesigner).</summary>
    Protected Overridable ReadOnly Property GarmentTypes As Integer()
        Get
            Return {2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 14}
        End Get
    End Property

    Private Sub frmDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            udtGlobal.BodyType = DesignerBodyType
            LoadDesignerControls()
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            For Each iGarment As Integer In GarmentTypes
                Dim btn As New DevExpress.XtraBars.BarButtonItem(barTools, GarmentCaption(iGarment))
                btn.Tag = iGarment
                AddHandler btn.ItemClick, AddressOf GarmentItem_ItemClick
                mnuGarment.AddItem(btn)
            Next

            AddHandler galleryStyle.Gallery.ItemClick, AddressOf galleryStyle_ItemClick
            AddHandler galleryOptions1.Gallery.ItemClick, AddressOf galleryOptions_ItemClick

            chkSort.Checked = gbSortAlphabet
            If Array.IndexOf(GarmentTypes, giGarmentType) < 0 Then giGarmentType = GarmentTypes(0)
            ShowGarment()
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub LoadDesignerControls()
        Select Case DesignerBodyType
            Case BodyTypes.Men
                LoadMDesignerControlArrays()
            Case BodyTypes.Child
                LoadCDesignerControlArrays()
            Case Else
                LoadWDesignerControlArrays()
        End Select
    End Sub

    Private Function GarmentCaption(iGarment As Integer) As String
        Select Case DesignerBodyType
            Case BodyTypes.Men
                Return GetMenGarmentTypeForDesigner(iGarment)
            Case BodyTypes.Child
                Return GetChildrenGarmentTypeForDesigner(iGarment)
            Case Else
                Return GetWomenGarmentTypeForDesigner(iGarment)
        End Select
    End Function

    ''' <summary>The garment's table and column name in the designer database (its save name).</summary>
    Friend Function GarmentTable() As String
        Select Case DesignerBodyType
            Case BodyTypes.Men
                Return GetMenGarmentTypeForSave(giGarmentType)
            Case BodyTypes.Child
                Return GetChildrenGarmentTypeForSave(giGarmentType)
            Case Else
                Return GetWomenGarmentTypeForSave(giGarmentType)
        End Select
    End Function

    Friend Function DesignerData() As String
        Select Case DesignerBodyType
            Case BodyTypes.Men
                Return gsMDesignerData
            Case BodyTypes.Child
                Return gsCDesignerData
            Case Else
                Return gsWDesignerData
        End Select
    End Function

    ''' <summary>
    ''' Starts the garment over: a blank style, the garment's styles in galleryStyle, the first one
    ''' chosen and drawn.
    ''' </summary>
    Friend Sub ShowGarment()
        udtStyle = New NewStyle
        udtStyleText = New NewStyleText
        udtCount = New NewStyleCount
        ' The steps shown, in order, so Back can return to them: the navigation modules write the
        ' step they choose into giNavigation(giNavFlag), and this form moves giNavFlag.
        ReDim giNavigation(100)
        giNavFlag = 0
        gsCurrentNav = "Style"
        gsPreviousNav = ""
        giNavigation(0) = gsCurrentNav
        navNext.Enabled = True
        mnuGarment.Caption = GarmentCaption(giGarmentType)
        lblScreen.Caption = GarmentCaption(giGarmentType) & " Designer"
        galleryStyle.Gallery.Groups.Clear()
        galleryOptions1.Gallery.Groups.Clear()
        navFrame.SelectedPage = navPage1

        LoadMainStyles(DesignerData(), GarmentTable())

        For Each grp As GalleryItemGroup In galleryStyle.Gallery.Groups
            For Each item As GalleryItem In grp.Items
                If item.Checked Then ApplyStyle(item)
            Next
        Next
        DrawStyle()
    End Sub

    ''' <summary>
    ''' Stores the chosen style (tag and caption) and the design steps that style has: every
    ''' Boolean field of udtCount whose name is a column of the style's Styles row.
    ''' </summary>
    Friend Sub ApplyStyle(item As GalleryItem)
        Dim iTag As Integer = CInt(item.Tag)
        Select Case giGarmentType
            Case gnPANTS, gnSKIRT
                udtStyle.LStyle = iTag
                udtStyleText.LStyle = item.Caption
            Case Else
                udtStyle.UStyle = iTag
                udtStyleText.UStyle = item.Caption
        End Select

        udtCount = New NewStyleCount
        Dim cn As New SqlCeConnection(DesignerData())
        Dim dt As New DataTable
        Try
            Dim sColumn As String = GarmentTable()
            Dim da As New SqlCeDataAdapter("SELECT * FROM Styles WHERE [" & sColumn & "Tags] = @Tag", cn)
            da.SelectCommand.Parameters.AddWithValue("@Tag", iTag)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then Exit Sub
            Dim oCount As ValueType = udtCount
            For Each fld As FieldInfo In GetType(NewStyleCount).GetFields()
                If fld.FieldType Is GetType(Boolean) AndAlso dt.Columns.Contains(fld.Name) Then
                    If Not IsDBNull(dt.Rows(0).Item(fld.Name)) Then fld.SetValue(oCount, CBool(dt.Rows(0).Item(fld.Name)))
                End If
            Next
            udtCount = CType(oCount, NewStyleCount)
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>Moves gsCurrentNav one step on through the body's navigation module.</summary>
    Friend Sub NextNavigationItem()
        Select Case DesignerBodyType
            Case BodyTypes.Men
                Select Case giGarmentType
                    Case gnJUMPSUIT
                        CYVERAGetJumpsuitCurrentNavItem()
                    Case gnPANTS
                        CYVERAGetPantsCurrentNavItem()
                    Case gnACCESSORY
                    Case Else
                        CYVERAGetTopsCurrentNavItem()
                End Select
            Case Else
                Select Case giGarmentType
                    Case gnDRESS, gnSHEATH
                        VELROVEXGetDressCurrentNavItem()
                    Case gnJUMPSUIT
                        VELROVEXGetJumpsuitCurrentNavItem()
                    Case gnPANTS
                        VELROVEXGetPantsCurrentNavItem()
                    Case gnSKIRT
                        VELROVEXGetSkirtCurrentNavItem()
                    Case gnFOUNDATION
                        BLBGetFoundationCurrentNavItem()
                    Case gnACTIVEWEAR
                        BLBGetActivewearCurrentNavItem()
                    Case gnSWIMWEAR
                        BLBGetSwimwearCurrentNavItem()
                    Case gnACCESSORY
                    Case Else
                        VELROVEXGetTopsCurrentNavItem()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The column a design step's choices are kept in (table: the garment; images: column &amp;
    ''' "Image"; value: column &amp; "Tag"): the names the loaders' GetInitialGalleryItem know, e.g.
    ''' "Front Neckline" gives FNeck; any other step its caption without spaces and signs.
    ''' </summary>
    Friend Shared Function StepColumn(sNav As String) As String
        Select Case sNav
            Case "Front Neckline" : Return "FNeck"
            Case "Back Neckline" : Return "BNeck"
            Case "Front Closure" : Return "UClosure"
            Case "Back Closure" : Return "BClosure"
            Case "Hemline Sweep" : Return "HemSweep"
            Case "Center Back Style" : Return "CbStyle"
            Case "Number Front Torso Darts" : Return "NumFTorsoDarts"
            Case "Number Back Torso Darts" : Return "NumBTorsoDarts"
            Case "Number Front Waist Darts" : Return "NumFWaistDarts"
            Case "Number Back Waist Darts" : Return "NumBWaistDarts"
        End Select
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In sNav
            If Char.IsLetterOrDigit(c) Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>The udtStyle field a step column's choice is kept in (as GetInitialGalleryItem reads it).</summary>
    Friend Shared Function StyleField(sColumn As String) As String
        Select Case sColumn
            Case "FNeck" : Return "FNeckline"
            Case "BNeck" : Return "BNeckline"
            Case "HemSweep" : Return "HemlineSweep"
            Case "CbStyle" : Return "CbBackStyle"
            Case "Waistline" : Return "LWaist"
            Case "IntegratedPocket" : Return "LPocket"
            Case Else : Return sColumn
        End Select
    End Function

    Friend Sub LoadStep(sNav As String)
        galleryOptions1.Gallery.Groups.Clear()
        If DesignerBodyType = BodyTypes.Child Then
            VELSANIALoadStyleOptions(galleryOptions1, GarmentTable(), sNav, StepColumn(sNav))
        Else
            BLBLoadStyleOptions(galleryOptions1, GarmentTable(), sNav, StepColumn(sNav))
        End If
        navFrame.SelectedPage = navPage2
    End Sub

    ''' <summary>
    ''' Keeps a step's choice in the udtStyle field of its column (StyleField) and the udtStyleText
    ''' field of that name, when the style structures have them.
    ''' </summary>
    Friend Sub ApplyOption(sNav As String, item As GalleryItem)
        Dim sColumn As String = StyleField(StepColumn(sNav))
        Dim oStyle As ValueType = udtStyle
        Dim fld As FieldInfo = GetType(NewStyle).GetField(sColumn)
        If fld IsNot Nothing AndAlso fld.FieldType Is GetType(Integer) Then fld.SetValue(oStyle, CInt(item.Tag))
        If fld IsNot Nothing AndAlso fld.FieldType Is GetType(Boolean) Then fld.SetValue(oStyle, CInt(item.Tag) <> 0)
        udtStyle = CType(oStyle, NewStyle)
        Dim oText As ValueType = udtStyleText
        Dim fldText As FieldInfo = GetType(NewStyleText).GetField(sColumn)
        If fldText IsNot Nothing AndAlso fldText.FieldType Is GetType(String) Then fldText.SetValue(oText, item.Caption)
        udtStyleText = CType(oText, NewStyleText)
    End Sub

    ''' <summary>Front and back drawings of the current choices (modShowAllPatterns).</summary>
    Friend Sub DrawStyle()
        DrawDesignedStyle()
        CAD2.ZoomAllTool()
        CAD3.ZoomAllTool()
    End Sub

    Private Sub GarmentItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        giGarmentType = CInt(e.Item.Tag)
        ShowGarment()
    End Sub

    Private Sub galleryStyle_ItemClick(sender As Object, e As GalleryItemClickEventArgs)
        If bIsLoading Then Exit Sub
        ApplyStyle(e.Item)
        DrawStyle()
    End Sub

    Private Sub galleryOptions_ItemClick(sender As Object, e As GalleryItemClickEventArgs)
        If bIsLoading Then Exit Sub
        ApplyOption(gsCurrentNav, e.Item)
        DrawStyle()
    End Sub

    Private Sub btnNext_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNext.ItemClick
        Try
            Dim sStep As String = gsCurrentNav
            giNavFlag += 1
            NextNavigationItem()
            ' A step with no step after it ends the wizard: Next stays off.
            If gsCurrentNav = sStep Then
                giNavFlag -= 1
                navNext.Enabled = False
                Exit Sub
            End If
            LoadStep(gsCurrentNav)
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBack.ItemClick
        If giNavFlag = 0 Then Exit Sub
        giNavFlag -= 1
        gsCurrentNav = giNavigation(giNavFlag)
        gsPreviousNav = gsCurrentNav
        navNext.Enabled = True
        If gsCurrentNav = "Style" Then
            navFrame.SelectedPage = navPage1
        Else
            LoadStep(gsCurrentNav)
        End If
    End Sub

    Private Sub chkSort_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.CheckedChanged
        If bIsLoading Then Exit Sub
        gbSortAlphabet = chkSort.Checked
        galleryStyle.Gallery.Groups.Clear()
        LoadMainStyles(DesignerData(), GarmentTable())
        If gsCurrentNav <> "Style" Then LoadStep(gsCurrentNav)
    End Sub

    Private Sub btnHome_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHome.ItemClick
        GarmentToolbars("tbHome")
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        GarmentToolbars("tbSave")
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        GarmentToolbars("tbPrint")
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        GarmentToolbars("tbHelp")
    End Sub

End Class
