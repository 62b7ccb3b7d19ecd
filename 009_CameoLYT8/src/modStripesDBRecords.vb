Imports System.Data.SqlServerCe

''' <summary>
''' The stripe/plaid overlay of a marker: its record (StripesPlaids in the materials database:
''' stripe widths and lengths and their colours, ';'-separated, repeated over the fabric) and its
''' lines on layer 41.
''' </summary>
Module modStripesDBRecords

    ''' <summary>Loads udtStripe for udtStripe.StripePlaidName. Returns False when there is no such record.</summary>
    Friend Function LoadStripePlaidRecord() As Boolean
        Dim dt As New DataTable
        Try
            Using cnx As New SqlCeConnection(gsMaterialsData)
                Dim cmd As New SqlCeCommand("SELECT * FROM StripesPlaids WHERE Name = @Name", cnx)
                cmd.Parameters.AddWithValue("@Name", If(udtStripe.StripePlaidName, String.Empty))
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If dt.Rows.Count = 0 Then Return False
            Dim dr As DataRow = dt.Rows(0)
            udtStripe.StripeRepeatWidth = If(DBNull.Value.Equals(dr("RepeatWidth")), 0, CDbl(dr("RepeatWidth")))
            udtStripe.StripeRepeatLength = If(DBNull.Value.Equals(dr("RepeatLength")), 0, CDbl(dr("RepeatLength")))
            udtStripe.StripeWidth = SplitDoubles(dr("StripeWidths"))
            udtStripe.StripeLength = SplitDoubles(dr("StripeLengths"))
            udtStripe.WidthColor = SplitColors(dr("WidthColors"))
            udtStripe.LengthColor = SplitColors(dr("LengthColors"))
            udtStripe.NumHorzStripes = udtStripe.StripeWidth.Length
            udtStripe.NumVertStripes = udtStripe.StripeLength.Length
            Return True
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>Erases every entity of the stripe/plaid layer.</summary>
    Friend Sub EraseStripePlaid()
        Try
            gActiveCAD.SetLayerLock(lyStripes, False)
            gActiveCAD.DeSelectAll()
            Dim lHandle As Long = -1
            Dim bFound As Boolean = gActiveCAD.First(lHandle)
            Do While bFound
                If gActiveCAD.GetLayer(lHandle) = lyStripes Then gActiveCAD.SetErased(lHandle, True)
                bFound = gActiveCAD.Next(lHandle)
            Loop
            gActiveCAD.PurgeErased()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the stripe/plaid named by udtStripe.StripePlaidName over the marker (0..FLength by
    ''' 0..-FWidth in drawing units): horizontal stripes every repeat width, vertical ones every
    ''' repeat length, each at its offset inside the repeat and in its colour; layer 41 is then
    ''' locked so the pieces can be moved over it.
    ''' </summary>
    Friend Sub ShowStripePlaidOnLayout()
        Try
            If Not LoadStripePlaidRecord() Then Exit Sub
            Dim dLength As Double = udtLayout.DisplayLength
            If dLength <= 0 Then dLength = udtLayout.FLength * udtGlobal.dUnits
            Dim dWidth As Double = udtLayout.FWidth
            gActiveCAD.SetLayerLock(lyStripes, False)
            gActiveCAD.SetLayer(-1, lyStripes)
            If udtStripe.StripeRepeatWidth > 0 Then
                Dim dBase As Double = 0
                Do While dBase < dWidth
                    For i As Integer = 0 To udtStripe.NumHorzStripes - 1
                        Dim dY As Double = dBase + udtStripe.StripeWidth(i)
                        If dY > dWidth Then Exit For
                        SetStripeColor(udtStripe.WidthColor, i)
                        gActiveCAD.AddLine(0, -dY, dLength, -dY)
                    Next
                    dBase += udtStripe.StripeRepeatWidth
                Loop
            End If
            If udtStripe.StripeRepeatLength > 0 Then
                Dim dBase As Double = 0
                Do While dBase < dLength
                    For i As Integer = 0 To udtStripe.NumVertStripes - 1
                        Dim dX As Double = dBase + udtStripe.StripeLength(i)
                        If dX > dLength Then Exit For
                        SetStripeColor(udtStripe.LengthColor, i)
                        gActiveCAD.AddLine(dX, 0, dX, -dWidth)
                    Next
                    dBase += udtStripe.StripeRepeatLength
                Loop
            End If
            gActiveCAD.SetLayer(-1, eLayers.DEFAULT)
            gActiveCAD.SetLayerLock(lyStripes, True)
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub SetStripeColor(ByVal colors() As Color, ByVal i As Integer)
        If colors Is Nothing OrElse i >= colors.Length Then Exit Sub
        gActiveCAD.SetColorRGB(-1, colors(i).R, colors(i).G, colors(i).B)
    End Sub

    Private Function SplitDoubles(ByVal oValue As Object) As Double()
        If DBNull.Value.Equals(oValue) OrElse CStr(oValue) = "" Then Return New Double() {}
        Return Array.ConvertAll(CStr(oValue).Split(";"c), Function(s) Val(s))
    End Function

    Private Function SplitColors(ByVal oValue As Object) As Color()
        If DBNull.Value.Equals(oValue) OrElse CStr(oValue) = "" Then Return New Color() {}
        Return Array.ConvertAll(CStr(oValue).Split(";"c), Function(s) Color.FromArgb(CInt(Val(s))))
    End Function

End Module
