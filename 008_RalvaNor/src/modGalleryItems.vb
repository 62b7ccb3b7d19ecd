' Fills the style gallery from a SQL Server Compact Styles table and offers helpers that find
' gallery items by their integer Tag. LoadMainStyles chooses a garment column and image folder
' from the current body type and reads every row. It adds one item per row that has a value in
' that column, then checks the item for the current style. AddItemToGroup depends on the
' module-level garment type and folder that LoadMainStyles sets first. galleryStyle must already
' be set by a designer loader.
Imports System.IO
Imports System.Drawing
Imports System.Data.SqlServerCe
imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
imports DevExpress.XtraBars.Navigation

Module modGalleryItems
    ''' <summary>
    ''' Shared between LoadMainStyles, which sets them, and AddItemToGroup, which reads sFilePath;
    ''' they keep their last values between calls.
    ''' </summary>
    Dim sGarmentType As String = ""
    Dim sFilePath As String = ""
    ''' <summary>
    ''' sDB is the connection string; sColumn is a prefix, so prefix P reads columns PImages and
    ''' PTags.
    ''' </summary>
    Friend Sub LoadMainStyles(sDB As String, sColumn As String)
        Dim cn As New SqlCeConnection(sDB)
        Dim SQL As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRowIndex As Integer = 0
        Dim sFileImageName As String
        Dim sItemCaption As String
        Dim iItemTag As Integer
        Dim iImageSize As Integer = 150
        Try
            ' A body type matching none of these cases leaves both module fields as the previous
            ' call set them.
            Select Case udtGlobal.BodyType
                Case BodyGroup.bgWoman
                    sGarmentType = GetWomenGarmentTypeForSave(giGarmentType)
                    sFilePath = gsWDesignerImagesPath & sGarmentType & "\"
                Case BodyGroup.bgMan
                    sGarmentType = GetMenGarmentTypeForSave(giGarmentType)
                    sFilePath = gsMDesignerImagesPath & sGarmentType & "\"
                Case BodyGroup.bgTeenGirlAging
                    sGarmentType = GetChildrenGarmentTypeForSave(giGarmentType)
                    sFilePath = gsCDesignerImagesPath & sGarmentType & "\"
            End Select
            ' A new group is added on every call and nothing here clears earlier groups, so
            ' repeated calls add more groups.
            Dim Galleryitmgrp As New GalleryItemGroup
            galleryStyle.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck
            galleryStyle.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.ZoomInside
            galleryStyle.Gallery.ImageSize = New Size(iImageSize, iImageSize)
            galleryStyle.Gallery.ShowItemText = True
            Galleryitmgrp.Caption = "Style"
            galleryStyle.Gallery.Groups.Add(Galleryitmgrp)
            ' Sorting uses the garment column, the same column that supplies each caption.
            If gbSortAlphabet = True Then
                SQL = "SELECT * FROM Styles ORDER BY " & sGarmentType
            Else
                SQL = "SELECT * FROM Styles"
            End If
            Dim da As New SqlCeDataAdapter(SQL, cn)
            da.Fill(dt)
            Dim iCount As Integer = dt.Rows.Count
            For Each dr In dt.Rows
                dr = dt.Rows(iRowIndex)
                ' A null in the garment column means the style is not offered for this garment, so
                ' the row is skipped.
                If Not DBNull.Value.Equals(dr.Item(sGarmentType)) Then
                    If Not DBNull.Value.Equals(dr.Item(sColumn & "Images")) Then
                        sFileImageName = CStr(dr.Item(sColumn & "Images"))
                    Else
                        sFileImageName = "Blank"
                    End If
                    ' A missing image falls back to Blank; if Blank.png is also absent,
                    ' AddItemToGroup adds no item for the row.
                    If File.Exists(sFilePath & sFileImageName & ".png") = False Then
                        sFileImageName = "Blank"
                    End If
                    sItemCaption = dr.Item(sGarmentType).ToString
                    ' A null Tags value makes CInt throw, jumping to the Catch with only the
                    ' earlier rows added.
                    iItemTag = CInt(dr.Item(sColumn & "Tags"))
                    AddItemToGroup(Galleryitmgrp, sFileImageName, sItemCaption, iItemTag)
                End If
                iRowIndex = iRowIndex + 1
            Next
            Dim iItem As Integer
            ' Garment types 6 and 8 select by the lower style, all others by the upper; a zero
            ' style is written back as 1 before lookup.
            Select Case giGarmentType
                Case 6, 8
                    If udtStyle.LStyle = 0 Then udtStyle.LStyle = 1
                    iItem = GetGalleryItemIndex(Galleryitmgrp, udtStyle.LStyle)
                    ' GetGalleryItemIndex returns 0 when no tag matches, so the first item gets
                    ' checked; an empty group throws here and ends in the Catch.
                    Galleryitmgrp.Items(iItem).Checked = True
                Case Else
                    If udtStyle.UStyle = 0 Then udtStyle.UStyle = 1
                    Dim iIndex As Integer = GetGalleryItemIndex(Galleryitmgrp, udtStyle.UStyle)
                    Galleryitmgrp.Items(iIndex).Checked = True
            End Select
        Catch ex As Exception
            ' Reports the failure under this method's name through GeneralError.
            Dim sProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedureName, ex)
        Finally
            ' Runs on success or failure; the adapter opened and closed the connection itself
            ' during Fill.
            dt.Dispose()
            cn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Linear search returning the first matching index. A miss also returns 0, which looks the
    ''' same as a match at index 0; a Nothing Tag converts to 0.
    ''' </summary>
    Friend Function GetGalleryItemIndex(GalleryGrp As GalleryItemGroup, iItemTag As Integer) As Integer
        Dim i As Integer
        Dim x As Integer
        Dim iCount As Integer = GalleryGrp.Items.Count
        x = 0
        For i = 0 To iCount - 1
            If CInt(GalleryGrp.Items(i).Tag) = iItemTag Then
                x = i
                Exit For
            End If
        Next
        GetGalleryItemIndex = x
    End Function
    ''' <summary>
    ''' Changes only the first item whose Tag matches; with no match nothing changes.
    ''' </summary>
    Friend Sub SetGalleryItemSelected(GalleryGrp As GalleryItemGroup, iItemTag As Integer, bSelected As Boolean)
        Dim i As Integer
        Dim iCount As Integer = GalleryGrp.Items.Count
        For i = 0 To iCount - 1
            If CInt(GalleryGrp.Items(i).Tag) = iItemTag Then
                GalleryGrp.Items(i).Checked = bSelected
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same first-match search, setting visibility instead of the check state.
    ''' </summary>
    Friend Sub SetGalleryItemVisible(GalleryGrp As GalleryItemGroup, iItemTag As Integer, bVisible As Boolean)
        Dim i As Integer
        Dim iCount As Integer = GalleryGrp.Items.Count
        For i = 0 To iCount - 1
            If CInt(GalleryGrp.Items(i).Tag) = iItemTag Then
                GalleryGrp.Items(i).Visible = bVisible
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same first-match search, setting Enabled.
    ''' </summary>
    Friend Sub SetGalleryItemEnabled(GalleryGrp As GalleryItemGroup, iItemTag As Integer, bEnabled As Boolean)
        Dim i As Integer
        Dim iCount As Integer = GalleryGrp.Items.Count
        For i = 0 To iCount - 1
            If CInt(GalleryGrp.Items(i).Tag) = iItemTag Then
                GalleryGrp.Items(i).Enabled = bEnabled
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds an item with the image, the title as caption, an empty description and the tag, then
    ''' adds a copy made from it. Image.FromFile keeps the PNG file open while the image is alive.
    ''' </summary>
    Private Sub AddItemToGroup(GalleryGrp As GalleryItemGroup, sImageName As String, sImageTitle As String, iTag As Integer)
        Dim galItem As GalleryItem
        Dim imgfile As Image
        Dim sCaption As String = ""
        If File.Exists(sFilePath & sImageName & ".png") Then
            imgfile = Image.FromFile(Path.GetFullPath(sFilePath & sImageName & ".png"))
            galItem = New GalleryItem(imgfile, sImageTitle, sCaption) With {.Tag = iTag}
            GalleryGrp.Items.Add(New GalleryItem(galItem))
        End If
    End Sub
End Module
