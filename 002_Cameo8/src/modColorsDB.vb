' Reads and writes the colour palette held in udtColor against the materials database, keyed by
' palette name. Every routine opens its own connection to gsMaterialsData and closes it in
' Finally, and database errors go to GeneralError instead of reaching the caller. A palette row
' has ten fixed slots of colour, code and name columns, numbered 0 to 9. SaveColorRecord and
' UpdateColorRecord only build the column lists and share WriteColorRecord to bind the values.
' Inserting or deleting a palette refreshes frmColors' list through LoadColorsListBox.
Imports System.Data.SqlServerCe

''' <summary>
''' Colour palettes (CameoMaterials, table ColorPalettes): a name, the number of colours (1 to 10)
''' and for each colour its ARGB value, code and name. udtColor holds the palette in use.
''' </summary>
Module modColorsDB

    Friend Sub LoadColorsListBox()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            frmColors.lstPalettes.Items.Clear()
            cn.Open()
            ' Names come back sorted by name, and the list is cleared first so repeated calls do
            ' not duplicate entries.
            Dim cmd As New SqlCeCommand("SELECT Name FROM ColorPalettes ORDER BY Name", cn)
            Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
            While rdr.Read()
                frmColors.lstPalettes.Items.Add(CStr(rdr("Name")))
            End While
            rdr.Close()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    Friend Function CheckForColorName() As Boolean
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            cn.Open()
            Dim cmd As New SqlCeCommand("SELECT COUNT(*) FROM ColorPalettes WHERE Name = @Name", cn)
            cmd.Parameters.AddWithValue("@Name", If(udtColor.Name, ""))
            ' Any error returns False, the same answer as a name that is not there.
            Return CInt(cmd.ExecuteScalar()) > 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Return False
        Finally
            cn.Close()
        End Try
    End Function

    Friend Sub LoadColorRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            ' Each array gets eleven slots (0 to 10), of which 0 to 9 are used. Arrays that
            ' already exist are kept, so a NULL column leaves that slot's previous value.
            If udtColor.Color Is Nothing Then ReDim udtColor.Color(10)
            If udtColor.ColorCode Is Nothing Then ReDim udtColor.ColorCode(10)
            If udtColor.ColorName Is Nothing Then ReDim udtColor.ColorName(10)
            ' With no matching row, the palette ends up with zero colours.
            udtColor.NumColors = 0
            cn.Open()
            Dim cmd As New SqlCeCommand("SELECT * FROM ColorPalettes WHERE Name = @Name", cn)
            cmd.Parameters.AddWithValue("@Name", If(udtColor.Name, ""))
            Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
            If rdr.Read() Then
                udtColor.NumColors = CInt(rdr("NumColors"))
                For i As Integer = 0 To 9
                    If Not IsDBNull(rdr("Color" & i)) Then udtColor.Color(i) = Color.FromArgb(CInt(rdr("Color" & i)))
                    If Not IsDBNull(rdr("ColorCode" & i)) Then udtColor.ColorCode(i) = CStr(rdr("ColorCode" & i))
                    If Not IsDBNull(rdr("ColorName" & i)) Then udtColor.ColorName(i) = CStr(rdr("ColorName" & i))
                Next i
            End If
            rdr.Close()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    Friend Sub SaveColorRecord()
        Dim sColumns As String = "Name, NumColors"
        Dim sValues As String = "@Name, @NumColors"
        ' Ten rounds of three columns, plus Name and NumColors, make 32 columns, matched one for
        ' one by the parameter names WriteColorRecord adds.
        For i As Integer = 0 To 9
            sColumns &= ", Color" & i & ", ColorCode" & i & ", ColorName" & i
            sValues &= ", @Color" & i & ", @ColorCode" & i & ", @ColorName" & i
        Next i
        If WriteColorRecord("INSERT INTO ColorPalettes (" & sColumns & ") VALUES (" & sValues & ")") Then
            LoadColorsListBox()
        End If
    End Sub

    Friend Sub UpdateColorRecord()
        Dim sSet As String = "NumColors = @NumColors"
        For i As Integer = 0 To 9
            sSet &= ", Color" & i & " = @Color" & i & ", ColorCode" & i & " = @ColorCode" & i & ", ColorName" & i & " = @ColorName" & i
        Next i
        ' Name is used only to find the row, so an update cannot rename a palette.
        WriteColorRecord("UPDATE ColorPalettes SET " & sSet & " WHERE Name = @Name")
    End Sub

    Private Function WriteColorRecord(sql As String) As Boolean
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            cn.Open()
            Dim cmd As New SqlCeCommand(sql, cn)
            cmd.Parameters.AddWithValue("@Name", If(udtColor.Name, ""))
            cmd.Parameters.AddWithValue("@NumColors", udtColor.NumColors)
            For i As Integer = 0 To 9
                ' Slots from NumColors up are written as 0 and empty text; with 3 colours, slots 3
                ' to 9 are cleared. ToArgb stores each colour as a signed 32-bit value that
                ' LoadColorRecord turns back with FromArgb.
                Dim bUsed As Boolean = i < udtColor.NumColors
                cmd.Parameters.AddWithValue("@Color" & i, If(bUsed, udtColor.Color(i).ToArgb(), 0))
                cmd.Parameters.AddWithValue("@ColorCode" & i, If(bUsed, If(udtColor.ColorCode(i), ""), ""))
                cmd.Parameters.AddWithValue("@ColorName" & i, If(bUsed, If(udtColor.ColorName(i), ""), ""))
            Next i
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Return False
        Finally
            cn.Close()
        End Try
    End Function

    Friend Sub DeleteColorPalette()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            cn.Open()
            Dim cmd As New SqlCeCommand("DELETE FROM ColorPalettes WHERE Name = @Name", cn)
            cmd.Parameters.AddWithValue("@Name", If(udtColor.Name, ""))
            cmd.ExecuteNonQuery()
            ' The name and count are cleared only after the delete succeeds, but the list is
            ' reloaded either way.
            udtColor.Name = ""
            udtColor.NumColors = 0
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
        End Try
        LoadColorsListBox()
    End Sub

End Module
