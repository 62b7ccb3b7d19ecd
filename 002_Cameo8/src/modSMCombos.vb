' Fills the style manager's lookup lists from the styles database and provides two document
' helpers. GetGarmentTypes and GetSeasons each open their own connection to gsStylesData and
' collect the non-null values in the order the query returns them. They let errors rise to the
' Load routines, which report them through GeneralError. The show-filter combos start with "All"
' and the style sheet combos do not. The piece type list comes from a fixed table keyed by garment
' group, not from the database. OpenImages and PrintClientRTF write files: a faded PNG picture and
' a client summary document.
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' The style manager's garment type, season and piece combos, the client record summary and the
''' company watermark: what the style, pattern, client and settings forms call and no module of
''' this program holds.
''' </summary>
Module modSMCombos

    ''' <summary>"All" then the garment types of the current body type, in the show filter.</summary>
    Friend Sub LoadShowGarmentTypeCombo()
        Try
            ' The combo is cleared before the query, so if GetGarmentTypes fails it is left
            ' holding only "All".
            cboShowGarment.Properties.Items.Clear()
            cboShowGarment.Properties.Items.Add("All")
            For Each sType As String In GetGarmentTypes(udtGlobal.BodyType)
                cboShowGarment.Properties.Items.Add(sType)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>"All" then every season, in the show filter.</summary>
    Friend Sub LoadShowSeasonCombo()
        Try
            cboShowSeason.Properties.Items.Clear()
            cboShowSeason.Properties.Items.Add("All")
            ' Seasons are not filtered by body type, unlike the garment types.
            For Each sSeason As String In GetSeasons()
                cboShowSeason.Properties.Items.Add(sSeason)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>The style sheet's garment type list: the types of the current body type.</summary>
    Friend Sub LoadGarmentTypeCombo()
        Try
            ' With no "All" entry here, a failed query leaves this combo empty.
            frmStyles.cboGarmentType.Properties.Items.Clear()
            For Each sType As String In GetGarmentTypes(udtGlobal.BodyType)
                frmStyles.cboGarmentType.Properties.Items.Add(sType)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadSeasonCombo()
        Try
            frmStyles.cboSeason.Properties.Items.Clear()
            For Each sSeason As String In GetSeasons()
                frmStyles.cboSeason.Properties.Items.Add(sSeason)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>True when the style's garment type (udtStyle.sGarmentType) was added by the user.</summary>
    Friend Function CheckForCustomGarmentType() As Boolean
        Dim cn As New SqlCeConnection(gsStylesData)
        Try
            cn.Open()
            ' Both garment type and body type must match, so the same type name under another body
            ' type is not looked at.
            Dim cmd As New SqlCeCommand("SELECT Custom FROM GarmentType WHERE GarmentType = @GarmentType AND BodyType = @BodyType", cn)
            cmd.Parameters.AddWithValue("@GarmentType", If(udtStyle.sGarmentType, ""))
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            Dim oCustom As Object = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when Custom is empty.
            ' Both count as not custom, as does any error.
            Return oCustom IsNot Nothing AndAlso Not IsDBNull(oCustom) AndAlso CBool(oCustom)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Return False
        Finally
            cn.Close()
        End Try
    End Function

    Private Function GetGarmentTypes(iBodyType As Integer) As List(Of String)
        Dim lst As New List(Of String)
        ' There is no Catch here: Finally closes the connection and the exception goes on to the
        ' calling Load routine.
        Dim cn As New SqlCeConnection(gsStylesData)
        Try
            cn.Open()
            ' No ORDER BY is given, so the combo shows the types in the order the database returns
            ' them.
            Dim cmd As New SqlCeCommand("SELECT GarmentType FROM GarmentType WHERE BodyType = @BodyType", cn)
            cmd.Parameters.AddWithValue("@BodyType", iBodyType)
            Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
            While rdr.Read()
                If Not IsDBNull(rdr(0)) Then lst.Add(CStr(rdr(0)))
            End While
            rdr.Close()
        Finally
            cn.Close()
        End Try
        Return lst
    End Function

    Private Function GetSeasons() As List(Of String)
        Dim lst As New List(Of String)
        Dim cn As New SqlCeConnection(gsStylesData)
        Try
            cn.Open()
            Dim cmd As New SqlCeCommand("SELECT Season FROM Seasons", cn)
            Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
            While rdr.Read()
                If Not IsDBNull(rdr(0)) Then lst.Add(CStr(rdr(0)))
            End While
            rdr.Close()
        Finally
            cn.Close()
        End Try
        Return lst
    End Function

    ''' <summary>
    ''' The piece types a pattern piece can take, by garment group (udtStyle.iGarmentType as
    ''' frmPatternInfo's LoadPieceTypes sets it): 1 tops, 3 dresses and jackets, 6 jumpsuits,
    ''' 8 skirts, 9 pants, 11 leotards.
    ''' </summary>
    Friend Function GetPieceTypes(iGarmentType As Integer) As String()
        ' A group number not listed here, such as 2 or 0, gets the full list of ten piece types.
        ' Every list ends with Other.
        Select Case iGarmentType
            Case 1
                Return {"Bodice", "Sleeve", "Collar", "Cuff", "Facing", "Pocket", "Other"}
            Case 3
                Return {"Bodice", "Skirt", "Sleeve", "Collar", "Cuff", "Facing", "Pocket", "Other"}
            Case 6
                Return {"Bodice", "Pant", "Sleeve", "Collar", "Facing", "Pocket", "Other"}
            Case 8
                Return {"Skirt", "Waistband", "Facing", "Pocket", "Other"}
            Case 9
                Return {"Pant", "Waistband", "Facing", "Pocket", "Other"}
            Case 11
                Return {"Bodice", "Pant", "Sleeve", "Other"}
            Case Else
                Return {"Bodice", "Skirt", "Pant", "Sleeve", "Collar", "Cuff", "Facing", "Pocket", "Waistband", "Other"}
        End Select
    End Function

    ''' <summary>
    ''' There is no error handling here, so a failure reaches the caller.
    ''' </summary>
    Friend Sub LoadPieceIDCombo()
        frmPatternInfo.cboPiecetype.Properties.Items.Clear()
        For Each sType As String In GetPieceTypes(udtStyle.iGarmentType)
            frmPatternInfo.cboPiecetype.Properties.Items.Add(sType)
        Next
    End Sub

    ''' <summary>
    ''' Like OpenPhoto, but saves the picture faded to iOpacity percent (the company watermark)
    ''' as destFolder & destFileName and shows it in picPhoto(senderTag).
    ''' </summary>
    Friend Sub OpenImages(ByVal senderTag As Integer, destFolder As String, destFileName As String, ByVal sFileName As String, iOpacity As Integer)
        Try
            ' Using disposes the source image once it is copied, which also releases its file. bm
            ' is kept because the picture box goes on showing it.
            Using src As Image = Image.FromFile(Path.GetFullPath(sFileName))
                Dim bm As New Bitmap(src.Width, src.Height)
                Using g As Graphics = Graphics.FromImage(bm)
                    ' A new ColorMatrix is the identity, so only the alpha factor changes:
                    ' iOpacity 30 gives 0.3, and a fully opaque pixel ends with an alpha of about
                    ' 76.
                    Dim cm As New Imaging.ColorMatrix With {.Matrix33 = CSng(iOpacity / 100)}
                    Dim ia As New Imaging.ImageAttributes
                    ia.SetColorMatrix(cm)
                    g.DrawImage(src, New Rectangle(0, 0, src.Width, src.Height), 0, 0, src.Width, src.Height, GraphicsUnit.Pixel, ia)
                End Using
                ' destFolder and destFileName are joined with no separator, so destFolder must end
                ' with one. The file is always written as PNG, whatever its extension, which keeps
                ' the transparency.
                Directory.CreateDirectory(Path.GetFullPath(destFolder))
                bm.Save(Path.GetFullPath(destFolder & destFileName), Imaging.ImageFormat.Png)
                picPhoto(senderTag).Image = bm
                ' Zoom scales the picture to fit the box while keeping its proportions.
                picPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>Writes the client record in udtClient as a .docx summary to sFileName.</summary>
    Friend Sub PrintClientRTF(sFileName As String)
        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            ' The Insert and Append helpers below take no document argument, so doc must point at
            ' this server's document before any of them runs.
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            ' Company details are loaded here, before PrintCompanyInfo writes them at the end.
            LoadCompanyInfo()

            InsertCoverTitle("Client Record:   ", udtClient.FirstName & " " & udtClient.LastName)
            AppendLineFeedText(1)

            With udtClient
                InsertTextWithLabel("Company:", .CompanyName, 1)
                InsertTextWithLabel("Title:", .Title, 1)
                ' Trim drops the joining space when Address2 is empty.
                InsertTextWithLabel("Address:", Trim(.Address1 & " " & .Address2), 1)
                InsertTextWithLabel("City:", .City, 1)
                InsertTextWithLabel("State:", .State, 1)
                InsertTextWithLabel("Zip:", .Zip, 1)
                InsertTextWithLabel("Country:", .Country, 1)
                InsertTextWithLabel("Telephone:", .Telephone, 1)
                InsertTextWithLabel("Fax:", .Fax, 1)
                InsertTextWithLabel("Email:", .Email, 1)
                InsertTextWithLabel("Website:", .URL, 1)
                InsertTextWithLabel("Date Entered:", .DateEntered, 1)
            End With

            If udtClient.Notes <> "" Then
                ' The Notes section appears only when there are notes, and its divider also needs
                ' IncludeSectionDividers.
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, 0)
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtClient.Notes, False)
            End If

            If udtClient.Photo <> "" Then
                ' The client form keeps the photos in Charts\Photos
                Dim sImagePath As String = gsSystemPath & "\Charts\Photos\"
                ' A photo name whose file is missing from Charts\Photos is skipped without a
                ' message.
                If File.Exists(sImagePath & udtClient.Photo) Then
                    AppendLineFeedText(1)
                    PlaceImageWithCaptionBelowNoTable475(sImagePath & udtClient.Photo, udtClient.FirstName & " " & udtClient.LastName)
                End If
            End If

            PrintCompanyInfo()
            AppendLineFeedText(1)

            ' With an empty sFileName, the document is built but not saved anywhere.
            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
