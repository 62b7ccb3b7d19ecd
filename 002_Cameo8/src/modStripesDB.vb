' Loads, saves and draws the one stripe or plaid held in udtStripe, which all three public
' routines share. LoadStripesRecord fills udtStripe from the StripesPlaids row named by
' udtStripe.StripePlaidName. SaveStripesRecord writes udtStripe back under that name.
' ShowStripePlaid draws whatever udtStripe holds in gActiveCAD. The stripe lists go through the
' private split and join helpers, which store numbers in invariant culture and colours as ARGB
' integers. On load the stripe counts are set from the lengths of the parsed lists; on save they
' limit how many entries are written.
Imports System.Data.SqlServerCe

''' <summary>
''' Stripes and plaids (CameoMaterials, table StripesPlaids). A record holds the repeat, the spread
''' type and the stripes across the width (vertical) and along the length (horizontal): each
''' stripe is its distance from the repeat's corner and its colour, kept as ";"-separated lists.
''' </summary>
Module modStripesDB

    Friend Sub LoadStripesRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            cn.Open()
            Dim cmd As New SqlCeCommand("SELECT * FROM StripesPlaids WHERE Name = @Name", cn)
            ' A Nothing name is sent as an empty string, so the parameter always has a value.
            cmd.Parameters.AddWithValue("@Name", If(udtStripe.StripePlaidName, ""))
            Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
            ' Only the first matching row is read; with no match, udtStripe keeps the values it
            ' already had.
            If rdr.Read() Then
                udtStripe.StripeRepeatWidth = CDbl(rdr("RepeatWidth"))
                udtStripe.StripeRepeatLength = CDbl(rdr("RepeatLength"))
                udtStripe.SpreadType = CInt(rdr("SpreadType"))
                udtStripe.StripeWidth = SplitNumbers(CStr(rdr("StripeWidths")))
                udtStripe.WidthColor = SplitColors(CStr(rdr("WidthColors")))
                udtStripe.StripeLength = SplitNumbers(CStr(rdr("StripeLengths")))
                udtStripe.LengthColor = SplitColors(CStr(rdr("LengthColors")))
                ' The counts come from the parsed arrays, so after a load they always match them;
                ' for example "1.5;3;4.5" gives NumVertStripes 3.
                udtStripe.NumVertStripes = udtStripe.StripeWidth.Length
                udtStripe.NumHorzStripes = udtStripe.StripeLength.Length
            End If
            rdr.Close()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Closing in Finally releases the connection even when a read or a conversion fails.
            cn.Close()
        End Try
    End Sub

    ''' <summary>Adds the stripe or plaid in udtStripe, or replaces the one of that name.</summary>
    Friend Sub SaveStripesRecord()
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Try
            cn.Open()
            ' Deleting any row of the same name before the insert makes a save replace the record
            ' rather than add a second one.
            Dim cmd As New SqlCeCommand("DELETE FROM StripesPlaids WHERE Name = @Name", cn)
            cmd.Parameters.AddWithValue("@Name", udtStripe.StripePlaidName)
            cmd.ExecuteNonQuery()
            cmd = New SqlCeCommand("INSERT INTO StripesPlaids (Name, RepeatWidth, RepeatLength, SpreadType, StripeWidths, WidthColors, StripeLengths, LengthColors) " &
                                   "VALUES (@Name, @RepeatWidth, @RepeatLength, @SpreadType, @StripeWidths, @WidthColors, @StripeLengths, @LengthColors)", cn)
            cmd.Parameters.AddWithValue("@Name", udtStripe.StripePlaidName)
            cmd.Parameters.AddWithValue("@RepeatWidth", udtStripe.StripeRepeatWidth)
            cmd.Parameters.AddWithValue("@RepeatLength", udtStripe.StripeRepeatLength)
            cmd.Parameters.AddWithValue("@SpreadType", udtStripe.SpreadType)
            ' Only the first NumVertStripes entries are stored, and a Nothing array is stored as
            ' an empty string.
            cmd.Parameters.AddWithValue("@StripeWidths", JoinNumbers(udtStripe.StripeWidth, udtStripe.NumVertStripes))
            cmd.Parameters.AddWithValue("@WidthColors", JoinColors(udtStripe.WidthColor, udtStripe.NumVertStripes))
            cmd.Parameters.AddWithValue("@StripeLengths", JoinNumbers(udtStripe.StripeLength, udtStripe.NumHorzStripes))
            cmd.Parameters.AddWithValue("@LengthColors", JoinColors(udtStripe.LengthColor, udtStripe.NumHorzStripes))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws one repeat of udtStripe in gActiveCAD: the repeat's outline, then each vertical stripe
    ''' across the length and each horizontal stripe across the width, in its own colour.
    ''' </summary>
    Friend Sub ShowStripePlaid()
        Try
            Dim dW As Double = udtStripe.StripeRepeatWidth
            Dim dL As Double = udtStripe.StripeRepeatLength
            ' The drawing is cleared first, so each call shows one repeat only.
            gActiveCAD.ClearDrawing()
            gActiveCAD.AddLine(0, 0, dW, 0)
            gActiveCAD.AddLine(dW, 0, dW, dL)
            gActiveCAD.AddLine(dW, dL, 0, dL)
            gActiveCAD.AddLine(0, dL, 0, 0)
            ' The loops go by the stored counts, not the array lengths, so each array must hold at
            ' least that many entries.
            For i As Integer = 0 To udtStripe.NumVertStripes - 1
                ' Each vertical stripe is a line at its distance across the repeat, running its
                ' full length; with StripeWidth(0) = 2 and dL = 10 the line runs from (2,0) to
                ' (2,10).
                gActiveCAD.AddLine(udtStripe.StripeWidth(i), 0, udtStripe.StripeWidth(i), dL)
                ' GetLastHandle refers to the line just added, so SetColor must follow its AddLine
                ' directly.
                gActiveCAD.SetColor(gActiveCAD.GetLastHandle(), udtStripe.WidthColor(i))
            Next i
            For i As Integer = 0 To udtStripe.NumHorzStripes - 1
                gActiveCAD.AddLine(0, udtStripe.StripeLength(i), dW, udtStripe.StripeLength(i))
                gActiveCAD.SetColor(gActiveCAD.GetLastHandle(), udtStripe.LengthColor(i))
            Next i
            ' The drawing is zoomed to fit the whole repeat before it is redrawn.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Function SplitNumbers(s As String) As Double()
        ' Invariant culture makes "1.5" read the same under any regional setting. Empty entries
        ' are dropped, so "" gives an empty array and a trailing ";" is ignored.
        Return s.Split({";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) Double.Parse(x, Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    Private Function SplitColors(s As String) As Color()
        ' Each colour is one signed ARGB integer; opaque red, for example, is stored as -65536.
        Return s.Split({";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) Color.FromArgb(CInt(x))).ToArray()
    End Function

    Private Function JoinNumbers(values() As Double, iCount As Integer) As String
        If values Is Nothing Then Return ""
        ' Take stops at the end of the array, so a count larger than the array writes only the
        ' values that exist.
        Return String.Join(";", values.Take(iCount).Select(Function(x) x.ToString(Globalization.CultureInfo.InvariantCulture)))
    End Function

    Private Function JoinColors(values() As Color, iCount As Integer) As String
        If values Is Nothing Then Return ""
        Return String.Join(";", values.Take(iCount).Select(Function(x) x.ToArgb().ToString()))
    End Function

End Module
