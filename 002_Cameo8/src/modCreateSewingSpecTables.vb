' Creates a per-sheet SQL table named after udtSpecSheet.Name to hold sewing steps. It then seeds
' the table with one starter row.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Module modCreateSewingSpecTables
    Friend Sub CreateNewSewingSpecSheet()
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim cm As New SqlCeCommand
        Try
            cm.Connection = cn
            cn.Open()
            ' Doubling any closing bracket keeps a name that contains "]" inside the bracketed
            ' identifier.
            cm.CommandText = "CREATE TABLE " & "[" & Replace(udtSpecSheet.Name, "]", "]]") & "]" & "([ID] [INT] IDENTITY(1,1) PRIMARY KEY, " &
                                        "[Step] [FLOAT], " &
                                        "[Description] [nvarchar](100), " &
                                        "[Seam_Class] [nvarchar](50))"

            cm.ExecuteNonQuery()

        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            cn.Close()
        End Try

        ' add a blank record to pace the edit window
        AddNewSewingSpecRow()
    End Sub
    Friend Sub AddNewSewingSpecRow()
        Dim cn As New SqlCeConnection(gsSpecsData)
        Dim cm As New SqlCeCommand
        Try
            cm.Connection = cn
            cn.Open()
            cm.CommandText = "INSERT INTO " & "[" & Replace(udtSpecSheet.Name, "]", "]]") & "]" & "(" & "Step, Description, Seam_Class) " &
                            "VALUES (" & "'" & 1 & "', " & "' ', " & "' ')"
            cm.ExecuteNonQuery()
        Catch ex As Exception
            Dim sThisProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sThisProcedure, ex)
        Finally
            cn.Close()
        End Try
    End Sub
End Module
