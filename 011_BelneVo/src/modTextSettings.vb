' Writes the current text settings in udtText and the object line settings in Obj into the
' settings row with ID 0 of the styles database, using one parameterised UPDATE. Colours are
' stored as ARGB integers. A failure while opening or updating goes to GeneralError with the
' method's name. The connection is disposed in every case.
Imports System.Data.SqlServerCe

''' <summary>
''' Saves the text and object settings frmTextEditor changes (udtText, Obj) to the TDRSettings row,
''' the row the text settings are kept in.
''' </summary>
Module modTextSettings

    Friend Sub UpdateTDRSettings()
        Dim oConnection As New SqlCeConnection(gsStylesData)
        Try
            oConnection.Open()
            Dim oCommand As New SqlCeCommand("UPDATE TDRSettings SET FontName = @FontName, TextHeight = @TextHeight, TextAngle = @TextAngle, " &
                                             "TextColor = @TextColor, TextJustify = @TextJustify, ObjLineStyle = @ObjLineStyle, ObjLineColor = @ObjLineColor, " &
                                             "ObjLineWidth = @ObjLineWidth, ObjLineType = @ObjLineType WHERE ID = 0", oConnection)
            ' A null font name is written as an empty string.
            oCommand.Parameters.AddWithValue("@FontName", If(udtText.FontName, ""))
            oCommand.Parameters.AddWithValue("@TextHeight", udtText.TextHeight)
            oCommand.Parameters.AddWithValue("@TextAngle", udtText.TextAngle)
            ' ToArgb packs alpha and colour into one Integer, so opaque red, for example, is
            ' stored as -65536.
            oCommand.Parameters.AddWithValue("@TextColor", udtText.TextColor.ToArgb)
            oCommand.Parameters.AddWithValue("@TextJustify", udtText.Justify)
            oCommand.Parameters.AddWithValue("@ObjLineStyle", Obj.Style)
            oCommand.Parameters.AddWithValue("@ObjLineColor", Obj.Color.ToArgb)
            oCommand.Parameters.AddWithValue("@ObjLineWidth", Obj.Width)
            oCommand.Parameters.AddWithValue("@ObjLineType", Obj.Type)
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            oConnection.Dispose()
        End Try
    End Sub

End Module
